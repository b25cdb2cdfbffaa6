Imports System.Reflection
Imports ObvaNia

''' <summary>
''' Tests of the edit dialog as the main form opens it through add, edit and a cell double-click.
''' Each test builds its own fixture folder and main form. The dialog is driven inside Answer's
''' callback, so a failed assert there closes the dialog and fails the test only once the triggering
''' click has returned.
''' </summary>
Public Class EditMaskTests
    ' Job 8
    <Fact>
    Public Sub Add_InsertsTheNewRowAboveTheCurrentRow()
        ' The default fixture menu gives three rows: Eins, a separator and Zwei, along with a
        ' title and a logo.
        Dim fx As New Fixture
        fx.Menu()
        Dim f = Start(fx)
        ' Column 1 is chosen because column 0 holds the icon image; the current row index decides
        ' where the new row is inserted.
        f.DataGridView.CurrentCell = f.DataGridView.Rows(1).Cells(1)
        ' PerformClick opens the dialog modally and returns only after the dialog closes, so the
        ' callback runs from Answer's timer while the dialog is shown.
        Answer(Sub() f.TSB_ADD.PerformClick(),
               Sub(m)
                   ' The number is the row count plus one (3 + 1 = 4), not the position where the
                   ' row will be inserted, which is 2.
                   Assert.Equal("Hinzufügen Menüzeile Nr. 4", m.lblMenueline.Text)
                   Assert.Equal("USER-MENUE", m.tbMenueText.Text)
                   ' OK starts disabled because no context letter has been ticked and no files
                   ' have been chosen.
                   Assert.False(m.TSB_OK.Enabled)
                   m.tbMenueText.Text = "Neu"
                   m.cbN.Checked = True
                   m.cbT.Checked = True
                   ' Paths are typed in placeholder form; OK is expected to enable only once they
                   ' expand to existing fixture files.
                   m.tbIconFile.Text = "%EXEPATH%/b.bmp"
                   m.tbExecFile.Text = "%EXEPATH%/prog.exe"
                   m.tbTooltipp.Text = "Tip neu"
                   Assert.True(m.TSB_OK.Enabled)
                   m.TSB_OK.PerformClick()
               End Sub)
        Assert.Equal({"Eins", "Neu", "--", "Zwei"}, Texts(f))
        ' Context "TN" comes out in the dialog's fixed letter order, not in the order N then T in
        ' which the boxes were ticked.
        Assert.Equal({"Neu", "TN", "%EXEPATH%/b.bmp", "%EXEPATH%/prog.exe", "Tip neu"}, Row(f, 1))
        ' b.bmp is filled blue, so the blue pixel shows the icon was loaded from the expanded
        ' path.
        Assert.Equal(Color.Blue.ToArgb(), Pixel(f.DataGridView.Rows(1).Cells(0).Value, 0, 0))
        Assert.Equal("4", f.lblRowCount.Text)
        ' The small strip has one 16 px slot per row, plus a placeholder and the logo: (4 + 2) ×
        ' 16 = 96.
        Assert.Equal(96, f.ListImageSmall.Width)
        ' The current row moved down with the new row above it, and the next one goes above it again.
        Answer(Sub() f.TSB_ADD.PerformClick(),
               Sub(m)
                   ' The separator button fills in a row that needs no files, so OK can be clicked
                   ' straight away.
                   m.BtnSeparator.PerformClick()
                   m.TSB_OK.PerformClick()
               End Sub)
        Assert.Equal({"Eins", "Neu", "--", "--", "Zwei"}, Texts(f))
    End Sub

    <Fact>
    Public Sub Add_PicksIconAndMacroByDialog_AndAsksForModuleAndSub()
        Dim fx As New Fixture
        fx.Menu()
        Dim f = Start(fx)
        Answer(Sub() f.TSB_ADD.PerformClick(),
               Sub(m)
                   ' The typed full path primes the file dialog, which Answer accepts; the result
                   ' puts the fixture's exe folder back as %EXEPATH%.
                   m.tbIconFile.Text = Path.Combine(fx.Exe, "b.bmp")
                   ' Single means the file dialog was the only modal window; any message box would
                   ' add a second entry.
                   Assert.Single(Answer(Sub() m.btnOpenIcon.PerformClick()))
                   Assert.Equal("%EXEPATH%/b.bmp", m.tbIconFile.Text)
                   m.tbExecFile.Text = Path.Combine(fx.Mac, "m.swp")
                   Assert.Single(Answer(Sub() m.btnOpenExec.PerformClick()))
                   Assert.Equal("%MACROPATH%/m.swp", m.tbExecFile.Text)
                   ' Picking a .swp file enables the macro group; after Z is ticked, OK waits for
                   ' both the module and the sub name.
                   Assert.True(m.gbMacro.Enabled)
                   m.cbZ.Checked = True
                   Assert.False(m.TSB_OK.Enabled)
                   m.tbModul.Text = "Mod"
                   Assert.False(m.TSB_OK.Enabled)
                   m.tbSub.Text = "Main"
                   Assert.True(m.TSB_OK.Enabled)
                   m.TSB_OK.PerformClick()
               End Sub)
        ' The macro is stored in the program cell as VBA:file@module@sub, and the tooltip stays
        ' empty.
        Assert.Equal({"USER-MENUE", "Z", "%EXEPATH%/b.bmp", "VBA:%MACROPATH%/m.swp@Mod@Main", ""}, Row(f, 0))
        ' Each dialog pick stores its chosen file's folder separately: the icon folder and the
        ' program folder.
        Assert.Equal(fx.Exe, Global.ObvaNia.My.MySettings.Default.LastIconPath)
        Assert.Equal(fx.Mac, Global.ObvaNia.My.MySettings.Default.LastExePath)
    End Sub

    <Fact>
    Public Sub Add_SeparatorButton_AppendsToAnEmptyGrid()
        ' Starting without a fixture clears the settings, so no menu is read and the grid is
        ' empty.
        Dim f = Start()
        Answer(Sub() f.TSB_ADD.PerformClick(),
               Sub(m)
                   m.BtnSeparator.PerformClick()
                   ' A separator row locks the file boxes and their buttons.
                   Assert.False(m.tbIconFile.Enabled)
                   Assert.False(m.btnOpenExec.Enabled)
                   Assert.True(m.TSB_OK.Enabled)
                   m.TSB_OK.PerformClick()
               End Sub)
        Assert.Equal({"--", "", "", "", ""}, Row(f, 0))
    End Sub

    <Fact>
    Public Sub Ok_IsEnabledOnlyWhenAllIsFilledAndBothFilesExist_AndEscapeAddsNothing()
        Dim fx As New Fixture
        fx.Menu()
        Dim f = Start(fx)
        Answer(Sub() f.TSB_ADD.PerformClick(),
               Sub(m)
                   m.tbIconFile.Text = "%EXEPATH%/b.bmp"
                   m.tbExecFile.Text = "%EXEPATH%/prog.exe"
                   Assert.False(m.TSB_OK.Enabled)
                   ' Return reaches the dialog's KeyDown, but while OK is disabled it leaves the
                   ' dialog open.
                   Press(m, Keys.Return)
                   Assert.True(m.Visible)
                   ' The letters come in T, B, Z, N order, whatever the order of the ticks.
                   For Each box In {m.cbN, m.cbZ, m.cbB, m.cbT}
                       box.Checked = True
                   Next
                   Assert.Equal("TBZN", m.tbKontext.Text)
                   m.cbB.Checked = False
                   Assert.Equal("TZN", m.tbKontext.Text)
                   Assert.True(m.TSB_OK.Enabled)
                   m.tbExecFile.Text = "%EXEPATH%/fehlt.exe"
                   Assert.False(m.TSB_OK.Enabled)
                   m.tbExecFile.Text = "%EXEPATH%/prog.exe"
                   ' b.bmp exists only in the exe folder, so its %MACROPATH% form names a missing
                   ' file.
                   m.tbIconFile.Text = "%MACROPATH%/b.bmp"
                   Assert.False(m.TSB_OK.Enabled)
                   m.tbIconFile.Text = "%MACROPATH%/a.bmp"
                   Assert.True(m.TSB_OK.Enabled)
                   m.tbMenueText.Text = ""
                   Assert.False(m.TSB_OK.Enabled)
                   ' Escape closes the dialog without adding anything, so the grid keeps its three
                   ' rows.
                   Press(m, Keys.Escape)
               End Sub)
        Assert.Equal({"Eins", "--", "Zwei"}, Texts(f))
    End Sub

    ' Job 9
    <Fact>
    Public Sub Edit_OnDoubleClick_LoadsTheRowAndWritesAllCellsBack()
        Dim fx As New Fixture
        fx.Menu()
        Dim f = Start(fx)
        f.DataGridView.CurrentCell = f.DataGridView.Rows(2).Cells(1)
        ' OnCellDoubleClick is protected, so it is invoked by reflection with the arguments a
        ' double-click on column 1 of row 2 would carry.
        Dim doubleClick = GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic)
        Answer(Sub() doubleClick.Invoke(f.DataGridView, {New DataGridViewCellEventArgs(1, 2)}),
               Sub(m)
                   ' Edit shows the row's 1-based position: index 2 gives Nr. 3.
                   Assert.Equal("Bearbeiten Menüzeile Nr. 3", m.lblMenueline.Text)
                   ' The program cell's VBA:file@module@sub form is split back into the file,
                   ' module and sub boxes.
                   Assert.Equal({"Zwei", "N", "%EXEPATH%/b.bmp", "%MACROPATH%/m.swp", "Mod", "Main", "Tip zwei"},
                                {m.tbMenueText.Text, m.tbKontext.Text, m.tbIconFile.Text, m.tbExecFile.Text, m.tbModul.Text, m.tbSub.Text, m.tbTooltipp.Text})
                   Assert.True(m.TSB_OK.Enabled)
                   m.tbMenueText.Text = "Zwei neu"
                   m.tbIconFile.Text = "%MACROPATH%/a.bmp"
                   m.tbSub.Text = "Start"
                   Press(m, Keys.Return)
               End Sub)
        ' All cells are written back; the macro is joined again using the new sub name, and the
        ' tooltip is left untouched.
        Assert.Equal({"Zwei neu", "N", "%MACROPATH%/a.bmp", "VBA:%MACROPATH%/m.swp@Mod@Start", "Tip zwei"}, Row(f, 2))
        ' a.bmp is red, so the row's icon was reloaded from the new path.
        Assert.Equal(Color.Red.ToArgb(), Pixel(f.DataGridView.Rows(2).Cells(0).Value, 0, 0))
    End Sub

    <Fact>
    Public Sub Edit_WithoutRows_OpensNothing()
        Dim f = Start()
        ' With an empty grid, edit opens no window, so Answer sees nothing.
        Assert.Empty(Answer(Sub() f.TSB_EDIT.PerformClick()))
    End Sub

    <Fact>
    Public Sub Edit_LocksASeparatorRow_AndEscapeChangesNothing()
        Dim fx As New Fixture
        fx.Menu()
        Dim f = Start(fx)
        f.DataGridView.CurrentCell = f.DataGridView.Rows(1).Cells(1)
        Answer(Sub() f.TSB_EDIT.PerformClick(),
               Sub(m)
                   ' On a separator row only the text box stays enabled, and OK is available at
                   ' once.
                   Assert.False(m.tbIconFile.Enabled)
                   Assert.False(m.btnOpenIcon.Enabled)
                   Assert.False(m.cbT.Enabled)
                   Assert.True(m.tbMenueText.Enabled)
                   Assert.True(m.TSB_OK.Enabled)
                   m.tbMenueText.Text = "Drei"
                   Press(m, Keys.Escape)
               End Sub)
        ' Escape discards the typed "Drei", so the row stays a separator with empty cells.
        Assert.Equal({"--", "", "", "", ""}, Row(f, 1))
    End Sub
End Class

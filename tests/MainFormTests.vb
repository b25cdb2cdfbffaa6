Imports ObvaNia

''' <summary>
''' Tests of the main form: starting from registry settings, reading and saving menu files, the
''' toolbar image strips, row moves, removal, placeholders and closing. The tests share the registry
''' and the open forms, so the assembly runs them one at a time.
''' </summary>
Public Class MainFormTests
    ''' <summary>
    ''' Menu files are written in ISO-8859-1, so saved lines are decoded the same way and "Menü"
    ''' compares equal.
    ''' </summary>
    Private ReadOnly Iso As Text.Encoding = Text.Encoding.GetEncoding("iso8859-1")

    ' Job 1
    <Fact>
    Public Sub Start_RestoresTheSettingsAndReadsTheMenuFile()
        Dim fx As New Fixture
        Dim file = fx.Menu()
        ' Settings also drops the default main form instance, so Main creates a fresh one.
        Settings(file, fx.Mac, fx.Exe)
        Dim seen As String() = Nothing, width As Integer
        ' Main runs the message loop and blocks until the form closes, so the checks run from a
        ' single timer tick 200 ms in, and Escape ends the loop.
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   t.Stop()
                                   Dim f = Application.OpenForms.OfType(Of MainForm).Single()
                                   width = f.MinimumSize.Width
                                   seen = {f.Text, f.tbMenuefile.Text, f.tbMacropath.Text, f.tbExepath.Text}.Concat(Texts(f)).ToArray()
                                   Press(f, Keys.Escape)
                               End Sub
            t.Start()
            ' An empty argument array stands in for a start without command-line arguments.
            Global.ObvaNia.My.MyApplication.Main({})
        End Using
        Dim version = GetType(MainForm).Assembly.GetName().Version.ToString()
        ' The caption carries the assembly version; the boxes show the stored settings, and the
        ' menu file was read during startup.
        Assert.Equal({"BRAVIBEX: BRAVIBEX SYLERIX-Menü-Editor - Version " & version & " (local)", file, fx.Mac, fx.Exe, "Eins", "--", "Zwei"}, seen)
        ' Three separators of 10 px, eleven buttons of at least 90 px and 20 px of margin.
        Assert.InRange(width, 1040, 2000)
    End Sub

    <Fact>
    Public Sub Start_WithoutSettings_TakesTheDefaultExePathAndReadsNothing()
        Dim f = Start()
        ' Without a stored exe path the box falls back to this default folder, and no menu is
        ' read.
        Assert.Equal("C:\Program Files (x86)", f.tbExepath.Text)
        Assert.Equal("", f.tbMenuefile.Text)
        Assert.Empty(Texts(f))
    End Sub

    <Fact>
    Public Sub Keys_AreIgnoredUntilLoadHasRun()
        Dim fx As New Fixture
        ' The form is created but never shown, so its Load handler has not run; Answer keeps an
        ' unexpected dialog from blocking the test.
        Dim f As New MainForm
        f.tbMenuefile.Text = fx.Menu()
        Answer(Sub() Press(f, Keys.F5))
        Assert.Empty(Texts(f))
        ' A form that was never shown is not closed by anything, so it is disposed here.
        f.Dispose()
    End Sub

    ' Job 2
    <Fact>
    Public Sub F5_ReadsTitleLogoRowsAndIcons()
        Dim fx As New Fixture
        ' Only the paths are stored, so nothing is read at startup; F5 then reads whichever file
        ' the box names.
        Dim f = Start(macroPath:=fx.Mac, exePath:=fx.Exe)
        f.tbMenuefile.Text = fx.Menu()
        Press(f, Keys.F5)
        Assert.Equal("TOOLS", f.tbMenueTitle.Text)
        ' %MACROPATH% is expanded as plain text, keeping the "/../" unresolved.
        Assert.Equal(fx.Mac & "/../logo.bmp", f.tbToolbarIcon.Text)
        Assert.Equal({"Eins", "--", "Zwei"}, Texts(f))
        Assert.Equal("3", f.lblRowCount.Text)
        ' Row 0's icon a.bmp is red and row 2's b.bmp is blue.
        Assert.Equal(Color.Red.ToArgb(), Pixel(f.DataGridView.Rows(0).Cells(0).Value, 0, 0))
        Assert.Equal(Color.Blue.ToArgb(), Pixel(f.DataGridView.Rows(2).Cells(0).Value, 0, 0))
    End Sub

    <Fact>
    Public Sub ReadFile_SkipsCommentsAndBlankLinesAndFillsShortLines()
        Dim fx As New Fixture
        ' Only lines whose first character is # count as comments, so " #eingerückt" becomes a
        ' row. Blank and space-only lines are skipped. Missing fields are filled with empty cells,
        ' and fields past the fifth are dropped.
        fx.Menu(lines:={"# Kommentar", "", "   ", " #eingerückt", "Kurz|T", "Lang|B|||Tip|zuviel", "--"})
        Dim f = Start(fx)
        Assert.Equal({" #eingerückt", "Kurz", "Lang", "--"}, Texts(f))
        Assert.Equal({"Kurz", "T", "", "", ""}, Row(f, 1))
        Assert.Equal({"Lang", "B", "", "", "Tip"}, Row(f, 2))
        Assert.Equal({"--", "", "", "", ""}, Row(f, 3))
        ' A separator row still carries an image in its icon cell.
        Assert.NotNull(f.DataGridView.Rows(3).Cells(0).Value)
    End Sub

    <Fact>
    Public Sub ReadFile_ReportsAMissingIcon_AndKeepsTheGridWhenTheFileCannotBeOpened()
        Dim fx As New Fixture
        Dim f = Start(macroPath:=fx.Mac, exePath:=fx.Exe)
        f.tbMenuefile.Text = fx.Menu(lines:={"Drei|B|%EXEPATH%/fehlt.bmp|x.exe"})
        ' A missing icon is reported with its expanded path, yet the row is still added and given
        ' an image.
        Assert.Equal({"Bitmap " & fx.Exe & "/fehlt.bmp konnte nicht geladen werden!"}, Answer(Sub() Press(f, Keys.F5)))
        Assert.Equal({"Drei"}, Texts(f))
        Assert.NotNull(f.DataGridView.Rows(0).Cells(0).Value)
        f.tbMenuefile.Text = Path.Combine(fx.Dir, "fehlt.men")
        ' A menu file that cannot be opened is reported, and the rows already in the grid are
        ' kept.
        Assert.Equal({"Fehler beim Einlesen der Menüdatei " & f.tbMenuefile.Text}, Answer(Sub() Press(f, Keys.F5)))
        Assert.Equal({"Drei"}, Texts(f))
    End Sub

    ' Job 3
    <Fact>
    Public Sub CtrlO_OpensAMenuFileByDialog()
        Dim fx As New Fixture
        Dim f = Start(macroPath:=fx.Mac, exePath:=fx.Exe)
        f.tbMenuefile.Text = fx.Menu("other.men")
        ' The accepted file dialog is the only window opened, and the file named in the box is
        ' read.
        Assert.Single(Answer(Sub() Press(f, Keys.Control Or Keys.O)))
        Assert.Equal("Menüdateien *.men|*.men", f.OpenFileDialog1.Filter)
        Assert.Equal({"Eins", "--", "Zwei"}, Texts(f))
    End Sub

    ' Job 4
    <Fact>
    Public Sub CtrlS_WritesTheMenuFileTheStripsAndTheSettings()
        Dim fx As New Fixture
        Dim file = fx.Menu()
        Dim f = Start(fx)
        f.tbMenueTitle.Text = "Menü"
        ' A valid save shows no message.
        Assert.Empty(Answer(Sub() Press(f, Keys.Control Or Keys.S)))
        Dim lines = IO.File.ReadAllLines(file, Iso)
        ' Every line before the title line is a comment header.
        Assert.All(lines.TakeWhile(Function(l) l <> "MENUE:Menü"), Sub(l) Assert.StartsWith("#", l))
        Assert.Equal({"MENUE:Menü", "#", "# LOGO-Bitmap (BMP-Datei mit vorzugsweise 24x24 Pixeln)", "LOGO:%MACROPATH%/../logo.bmp", "#", "# Inhalt:",
                      "Eins|ZT|%MACROPATH%/a.bmp|%EXEPATH%/prog.exe|Tip eins", "--",
                      "Zwei|N|%EXEPATH%/b.bmp|VBA:%MACROPATH%/m.swp@Mod@Main|Tip zwei"}, lines.SkipWhile(Function(l) l <> "MENUE:Menü"))
        ' The strips are saved beside the menu file and named after its base name: 5 slots give 5
        ' × 24 = 120 and 5 × 16 = 80 px.
        Using large As New Bitmap(Path.Combine(fx.Dir, "tools_LargeImage.bmp")), small As New Bitmap(Path.Combine(fx.Dir, "tools_SmallImage.bmp"))
            Assert.Equal(New Size(120, 24), large.Size)
            Assert.Equal(New Size(80, 16), small.Size)
        End Using
        ' No file whose name starts with the fixture folder's name appears in the temp folder next
        ' to it.
        Assert.Empty(Directory.GetFiles(Path.GetDirectoryName(fx.Dir), Path.GetFileName(fx.Dir) & "?*"))
        ' Saving also stores the menu file and macro path in the registry.
        Assert.Equal(file, GetSetting(App, Section, "SYLERIX-USERMENUFILE"))
        Assert.Equal(fx.Mac, GetSetting(App, Section, "SYLERIX-MACRO-PATH"))
    End Sub

    <Fact>
    Public Sub Save_RefusesWithoutLogoTitleFileNameOrFolder_AndAddsTheExtension()
        Dim fx As New Fixture
        fx.Menu()
        Dim f = Start(fx)
        ' Each save's messages are collected; the checks run in order: logo, title, file name,
        ' folder.
        Dim save = Function() Answer(Sub() f.TSB_SAVE.PerformClick())
        f.tbToolbarIcon.Text = Path.Combine(fx.Dir, "fehlt.bmp")
        Assert.Equal({"Bitte erst gültige Bitmap für Toolbox-Logo auswählen!"}, save())
        f.tbToolbarIcon.Text = fx.Logo
        ' A title of only a space counts as missing.
        f.tbMenueTitle.Text = " "
        Assert.Equal({"Bitte einen Titel für das Menü eingeben!"}, save())
        f.tbMenueTitle.Text = "Titel"
        f.tbMenuefile.Text = ""
        Assert.Equal({"Bitte einen Dateinamen eingeben!"}, save())
        f.tbMenuefile.Text = "ohneordner"
        Assert.Equal({"Datei kann nicht gespeichert werden. Keine Verzeichnisangabe oder Verzeichnis ungültig!"}, save())
        ' The .men extension is appended even when the save is then refused, and nothing is
        ' written to the working folder.
        Assert.Equal("ohneordner.men", f.tbMenuefile.Text)
        Assert.False(IO.File.Exists("ohneordner.men"))
        f.tbMenuefile.Text = Path.Combine(fx.Dir, "neu")
        ' With the macro path empty, the logo is expected to be written as its full path.
        f.tbMacropath.Text = ""
        Assert.Empty(save())
        Assert.Contains("MENUE:Titel", IO.File.ReadAllLines(Path.Combine(fx.Dir, "neu.men"), Iso))
        Assert.Contains("LOGO:" & fx.Logo, IO.File.ReadAllLines(Path.Combine(fx.Dir, "neu.men"), Iso))
        Assert.True(IO.File.Exists(Path.Combine(fx.Dir, "neu_SmallImage.bmp")))
    End Sub

    ' Job 5
    <Fact>
    Public Sub Strips_HoldTheRowIconsThePlaceholderAndTheLogo_WhileTheLogoExists()
        Dim fx As New Fixture
        fx.Menu()
        Dim f = Start(fx)
        Assert.Equal(New Size(80, 16), f.ListImageSmall.Size)
        Assert.Equal(New Size(120, 24), f.ListImageLarge.Size)
        ' Slots are 16 px wide: x 8 lies in slot 0, row 0's red icon, and x 72 lies in slot 4, the
        ' lime logo, with the placeholder in slot 3. In the large strip, x 60 lies in slot 2,
        ' which is 24 px wide and holds row 2's blue icon.
        Assert.Equal(Color.Red.ToArgb(), Pixel(f.ListImageSmall, 8, 8))
        Assert.Equal(Color.Blue.ToArgb(), Pixel(f.ListImageLarge, 60, 12))
        Assert.Equal(Color.Lime.ToArgb(), Pixel(f.ListImageSmall, 72, 8))
        Assert.Equal(Color.White, f.tbToolbarIcon.BackColor)
        ' A missing logo drops its slot, leaving 4 × 16 = 64 and 4 × 24 = 96 px, and marks the box
        ' in IndianRed.
        f.tbToolbarIcon.Text = Path.Combine(fx.Dir, "fehlt.bmp")
        Assert.Equal(New Size(64, 16), f.ListImageSmall.Size)
        Assert.Equal(New Size(96, 24), f.ListImageLarge.Size)
        Assert.Equal(Color.IndianRed, f.tbToolbarIcon.BackColor)
    End Sub

    ' Job 6
    <Fact>
    Public Sub ToolbarLogo_ByTypingAndByButton()
        Dim fx As New Fixture
        fx.Menu(lines:={"MENUE:Tools", "Eins|ZT|%MACROPATH%/a.bmp|%EXEPATH%/prog.exe|Tip eins"})
        Dim f = Start(fx)
        ' With one row and no LOGO line there are two slots: 2 × 16 = 32 px.
        Assert.Equal(32, f.ListImageSmall.Width)
        f.tbToolbarIcon.Text = fx.Logo
        Assert.Equal(48, f.ListImageSmall.Width)
        Assert.Equal(72, f.ListImageLarge.Width)
        ' The button's bitmap dialog is accepted with the typed path, and the picture box shows
        ' the lime logo.
        Assert.Single(Answer(Sub() f.BtnToolbarIcon.PerformClick()))
        Assert.Equal("Bitmap *.bmp|*.bmp", f.OpenFileDialog1.Filter)
        Assert.Equal(Color.Lime.ToArgb(), Pixel(f.pbToolbarIcon.Image, 0, 0))
    End Sub

    ' Job 7
    <Fact>
    Public Sub Moves_ReorderTheRows()
        Dim fx As New Fixture
        fx.Menu(lines:={"A|T", "B|T", "C|T", "D|T"})
        Dim f = Start(fx)
        ' Column 1 is chosen because column 0 holds the icon image.
        Dim move = Sub(row As Integer, button As ToolStripButton)
                       f.DataGridView.CurrentCell = f.DataGridView.Rows(row).Cells(1)
                       button.PerformClick()
                   End Sub
        ' Each move keeps the current cell on the moved row. C goes from 2 to 1. B goes from 2 to
        ' 0. A goes from 1 to 2. B goes from 0 to the end, which is 3.
        move(2, f.TSB_Up1)
        Assert.Equal({"A", "C", "B", "D"}, Texts(f))
        Assert.Equal(1, f.DataGridView.CurrentCell.RowIndex)
        move(2, f.TSB_UpAll)
        Assert.Equal({"B", "A", "C", "D"}, Texts(f))
        Assert.Equal(0, f.DataGridView.CurrentCell.RowIndex)
        move(1, f.TSB_Dn1)
        Assert.Equal({"B", "C", "A", "D"}, Texts(f))
        Assert.Equal(2, f.DataGridView.CurrentCell.RowIndex)
        move(0, f.TSB_DnAll)
        Assert.Equal({"C", "A", "D", "B"}, Texts(f))
        Assert.Equal(3, f.DataGridView.CurrentCell.RowIndex)
    End Sub

    <Fact>
    Public Sub Moves_LeaveTheFirstAndTheLastRowInPlace()
        Dim fx As New Fixture
        fx.Menu(lines:={"A|T", "B|T", "C|T"})
        Dim f = Start(fx)
        For Each b In {f.TSB_Up1, f.TSB_UpAll, f.TSB_Dn1, f.TSB_DnAll}
            ' Up buttons start at the first row and down buttons at the last, so every click must
            ' leave the order unchanged.
            Dim edge = If(b Is f.TSB_Up1 OrElse b Is f.TSB_UpAll, 0, 2)
            f.DataGridView.CurrentCell = f.DataGridView.Rows(edge).Cells(1)
            b.PerformClick()
            Assert.Equal({"A", "B", "C"}, Texts(f))
        Next
    End Sub

    ' Job 10
    <Fact>
    Public Sub Remove_DeletesTheSelectedRows()
        Dim fx As New Fixture
        fx.Menu()
        Dim f = Start(fx)
        ' Row 0 is deselected explicitly so only rows 1 and 2 are removed.
        f.DataGridView.Rows(0).Selected = False
        f.DataGridView.Rows(1).Selected = True
        f.DataGridView.Rows(2).Selected = True
        f.TSB_REMOVE.PerformClick()
        Assert.Equal({"Eins"}, Texts(f))
        Assert.Equal("1", f.lblRowCount.Text)
        ' One row remains, plus the placeholder and the logo: 3 × 16 = 48 px.
        Assert.Equal(New Size(48, 16), f.ListImageSmall.Size)
    End Sub

    <Fact>
    Public Sub DeleteAndPlusKeys_ActOnlyWhileTheGridHasFocus()
        Dim fx As New Fixture
        fx.Menu()
        Dim f = Start(fx)
        f.tbMenueTitle.Focus()
        ' While another control has focus, Delete and Add do nothing: no rows vanish and no window
        ' opens.
        Press(f, Keys.Delete)
        Assert.Empty(Answer(Sub() Press(f, Keys.Add)))
        Assert.Equal(3, f.DataGridView.Rows.Count)
        f.DataGridView.Focus()
        ' With the grid focused, Delete removes the current row, which is Eins. Add opens the edit
        ' dialog, which Answer records by its caption and then dismisses.
        Press(f, Keys.Delete)
        Assert.Equal({"--", "Zwei"}, Texts(f))
        Assert.Equal({"SYLERIX-Menue-Editor: Eingabe"}, Answer(Sub() Press(f, Keys.Add)))
    End Sub

    ' Job 11
    <Fact>
    Public Sub Placeholders_AreExpandedFromThePathBoxesAndPutBack()
        Dim f = Start()
        f.tbMacropath.Text = "/m"
        f.tbExepath.Text = "/e"
        ' Each placeholder is replaced from its path box, everywhere in the string, and
        ' Shortpathname reverses the replacement.
        Assert.Equal("/m/a.bmp|/e/x.exe", f.LongPathname("%MACROPATH%/a.bmp|%EXEPATH%/x.exe"))
        Assert.Equal("%MACROPATH%/a.bmp|%EXEPATH%/x.exe", f.Shortpathname("/m/a.bmp|/e/x.exe"))
    End Sub

    ' Job 12
    <Fact>
    Public Sub Escape_ClosesTheFormAndStoresThePaths()
        Dim f = Start()
        f.tbMenuefile.Text = "/m/x.men"
        f.tbMacropath.Text = "/m"
        f.tbExepath.Text = "/e"
        Press(f, Keys.Escape)
        ' Escape disposes the form and stores the three boxes under the same registry keys that
        ' are read at startup.
        Assert.True(f.IsDisposed)
        Assert.Equal({"/m/x.men", "/m", "/e"}, {"SYLERIX-USERMENUFILE", "SYLERIX-MACRO-PATH", "SYLERIX-VB-PATH"}.Select(Function(k) GetSetting(App, Section, k)))
    End Sub
End Class

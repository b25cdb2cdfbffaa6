''' <summary>
''' Edits one menu line of the main form's grid in a dialog. On load it either fills defaults for a
''' new line or reads the selected row's text, context letters, icon name, executable entry and
''' tooltip into the controls. Later edits run through CheckIfSeperator, CheckIfMakro and
''' CheckIfAllFilled, which enable or disable the inputs and the OK button. The interactive flag
''' keeps these checks idle until Load has filled every control. On OK the values go into
''' MainForm.DGVRowBuffer for the caller, with DialogResult OK; Exit or Escape returns Cancel.
''' </summary>
Public Class EditMask

    ''' <summary>
    ''' Row index of the grid's current cell when the dialog loads, or 0 when the grid is empty.
    ''' </summary>
    Private selectedLine As Integer = 0
    ''' <summary>
    ''' Both paths are copied from MainForm at load and replace %MACROPATH% and %EXEPATH% in the
    ''' file existence tests of CheckIfAllFilled.
    ''' </summary>
    Private Macropath As String = "" ' aktueller Macropfad
    Private Exepath As String = "" ' aktueller Exe-Pfad

    ''' <summary>
    ''' Set by the caller before the dialog is shown; when True, Load fills defaults instead of
    ''' reading the selected row.
    ''' </summary>
    Public isNewLine As Boolean = False
    ''' <summary>
    ''' False while Load fills the controls, so the change handlers fired by that filling skip the
    ''' check routines; Load sets it True at its end.
    ''' </summary>
    Private interactive As Boolean = False
    ''' <summary>
    ''' KeyPreview is set, so the form sees keys before the focused control. Enter confirms while
    ''' OK is enabled, and Escape cancels.
    ''' </summary>
    Private Sub EditMask_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Keys are matched by their upper-cased enum name, so Keys.Return gives "RETURN"; cases
        ' with no statements, such as Ctrl+S or F1, do nothing.
        If e.Control Then
            Select Case e.KeyCode.ToString().ToUpper()
                Case "S"
                Case "O"
                Case "CONTROLKEY"
            End Select
        Else
            Select Case e.KeyCode.ToString.ToUpper
                Case "F1"
                Case "F5"
                Case "RETURN", "ENTER"
                    ' Mono names this key "Enter". Like a click, it confirms only while OK is enabled.
                    If TSB_OK.Enabled Then TSB_OK_Click(Me, e)
                Case "DELETE"
                Case "ADD"
                Case "OEMPLUS"
                Case "ESCAPE"
                    TSB_EXIT_Click(Me, e)
            End Select
        End If
    End Sub

    Private Sub EditMask_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        interactive = False
        ' The icon of the last opening is released, so its file is not kept open.
        pbIcon.Image.Dispose()
        Macropath = MainForm.tbMacropath.Text
        Exepath = MainForm.tbExepath.Text
        TSStatusLabel.Text = ""
        Dim line As String = ""
        With MainForm.DataGridView
            ' An empty grid has no current cell, so index 0 is used instead of reading
            ' CurrentCell.
            If .Rows.Count = 0 Then
                selectedLine = 0
            Else
                selectedLine = .CurrentCell.RowIndex
            End If
            ' Each reset that changes a box raises CheckedChanged and so CreateContextString,
            ' which rewrites tbKontext even while interactive is False.
            cbN.Checked = False
            cbZ.Checked = False
            cbB.Checked = False
            cbT.Checked = False
            If isNewLine Then
                ' The number shown is one past the last row, so 4 existing rows give "Nr. 5".
                lblMenueline.Text = "Hinzufügen Menüzeile Nr. " & (.Rows.Count + 1).ToString
                ' set default
                tbMenueText.Text = "USER-MENUE"
                tbKontext.Text = ""
                tbExecFile.Text = ""
                tbIconFile.Text = ""
                tbModul.Text = ""
                tbSub.Text = ""
                tbTooltipp.Text = ""
                pbIcon.Image = My.Resources.SYLERIX_Cancel_48
            Else
                lblMenueline.Text = "Bearbeiten Menüzeile Nr. " & (selectedLine + 1).ToString

                tbMenueText.Text = .Rows(selectedLine).Cells(MainForm.dgvColText).Value.ToString
                ' CheckIfSeperator is still idle here, so a separator row disables the inputs
                ' directly; the call after Load's With block disables them again.
                If tbMenueText.Text.Trim = "--" Then
                    btnOpenIcon.Enabled = False
                    btnOpenExec.Enabled = False
                    For Each ctrl As Control In Me.Controls
                        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is CheckBox Or TypeOf ctrl Is GroupBox Then
                            If ctrl.Name <> "tbMenueText" Then
                                ctrl.Enabled = False
                            End If
                        End If
                    Next
                End If
                ' The cell is upper-cased and tested letter by letter, so "zt" checks cbZ and cbT;
                ' their CheckedChanged handlers rebuild tbKontext in the fixed order T, B, Z, N,
                ' giving "TZ".
                line = .Rows(selectedLine).Cells(MainForm.dgvColKontext).Value.ToString.ToUpper
                If line.Contains("T") Then cbT.Checked = True
                If line.Contains("N") Then cbN.Checked = True
                If line.Contains("Z") Then cbZ.Checked = True
                If line.Contains("B") Then cbB.Checked = True

                tbIconFile.Text = .Rows(selectedLine).Cells(MainForm.dgvColIconName).Value.ToString
                ' The stored icon name is passed through MainForm.LongPathname before loading, and
                ' any failure to load shows the cancel image instead.
                line = MainForm.LongPathname(tbIconFile.Text)
                Try
                    pbIcon.Image = New Bitmap(line)
                Catch ex As Exception
                    pbIcon.Image = My.Resources.SYLERIX_Cancel_48
                End Try

                line = .Rows(selectedLine).Cells(MainForm.dgvColExeFile).Value.ToString

                tbModul.Text = ""
                tbSub.Text = ""
                ' A macro entry reads "VBA:file@module@sub"; for "VBA:C:\m.swp@Mod1@Main" the
                ' fields become C:\m.swp, Mod1 and Main.
                If line.Contains("VBA:") Then
                    line = line.Replace("VBA:", "")
                    Dim datei() As String = line.Split("@"c)
                    tbExecFile.Text = datei(0)
                    tbModul.Text = datei(1)
                    tbSub.Text = datei(2)
                    gbMacro.Enabled = True
                Else
                    ' normale exe-datei
                    tbExecFile.Text = line
                    gbMacro.Enabled = False
                End If

                tbTooltipp.Text = .Rows(selectedLine).Cells(MainForm.dgvColTooltipp).Value.ToString
            End If
        End With
        ' The flag must be set before these calls, or they would exit at once. CheckIfSeperator
        ' re-enables the group boxes, and its CheckIfMakro call then sets gbMacro from the file
        ' extension alone, overriding the choice made while parsing.
        interactive = True
        CheckIfSeperator()
        CheckIfMakro()
        CheckIfAllFilled()
    End Sub


    Private Sub btnOpenIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenIcon.Click
        Dim Pathname As String = ""
        With OpenFileDialog1
            .Filter = "Bitmap-Dateien (*.bmp)|*.bmp"
            .Title = "Icon-Datei öffnen"
            ' The starting folder is set in steps: C:\, then the last icon folder, then the
            ' current icon's folder. A step that throws skips the rest and keeps the folder set
            ' before it.
            Pathname = MainForm.LongPathname(tbIconFile.Text)
            .InitialDirectory = "C:\"
            Try
                .InitialDirectory = My.Settings.LastIconPath
                .InitialDirectory = System.IO.Path.GetDirectoryName(Pathname)
            Catch ex As Exception
            End Try
            ' With no current file name, the filter pattern is put into the name box.
            If System.IO.Path.GetFileName(Pathname) = "" Then
                .FileName = "*.bmp"
            Else
                .FileName = System.IO.Path.GetFileName(Pathname)
            End If
            .Multiselect = False
            .CheckFileExists = True
            .AddExtension = True
            .AutoUpgradeEnabled = False

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Pathname = .FileName
                ' The previous image is disposed before it is replaced.
                pbIcon.Image.Dispose()
                Try
                    pbIcon.Image = New Bitmap(Pathname)
                Catch ex As Exception
                    pbIcon.Image = My.Resources.SYLERIX_Cancel_48
                End Try
                My.Settings.LastIconPath = System.IO.Path.GetDirectoryName(Pathname)
                ' The name is kept in the form returned by MainForm.Shortpathname; Load, this
                ' handler and TSB_OK_Click apply LongPathname when they read it back.
                tbIconFile.Text = MainForm.Shortpathname(Pathname)
            End If
        End With
    End Sub

    Private Sub btnOpenExec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenExec.Click
        Dim Pathname As String = ""
        With OpenFileDialog1
            ' The folder is chosen in the same order as for the icon. AddExtension is False, so a
            ' typed name is kept as entered.
            .Filter = "Ausführbare Dateien + Makros (*.exe;*.cmd;*.bat;*.swp;*.swb)|*.exe;*.cmd;*.bat;*.swp;*.swb"
            .Title = "Ausführbare Datei öffnen"
            Pathname = MainForm.LongPathname(tbExecFile.Text)
            .InitialDirectory = "C:\"
            Try
                .InitialDirectory = My.Settings.LastExePath
                .InitialDirectory = System.IO.Path.GetDirectoryName(Pathname)
            Catch ex As Exception
            End Try
            .FileName = System.IO.Path.GetFileName(Pathname)
            .Multiselect = False
            .CheckFileExists = True
            .AddExtension = False
            .AutoUpgradeEnabled = False

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Pathname = .FileName
                tbExecFile.Text = MainForm.Shortpathname(Pathname)
                My.Settings.LastExePath = System.IO.Path.GetDirectoryName(Pathname)
                ' Picking a .swp or .swb file enables the macro group right away, without waiting
                ' for a Leave event.
                CheckIfMakro()
            End If
        End With
    End Sub

    ''' <summary>
    ''' For a separator the context is cleared and OK enabled. Otherwise the letters are joined in
    ''' the fixed order T, B, Z, N, so cbN plus cbT give "TN".
    ''' </summary>
    Public Sub CreateContextString()
        If tbMenueText.Text.Trim = "--" Then
            TSB_OK.Enabled = True
            tbKontext.Text = ""
        Else
            Dim KontextText As String = ""
            If cbT.Checked Then KontextText = "T"
            If cbB.Checked Then KontextText = KontextText & "B"
            If cbZ.Checked Then KontextText = KontextText & "Z"
            If cbN.Checked Then KontextText = KontextText & "N"
            tbKontext.Text = KontextText
            CheckIfAllFilled()
        End If
    End Sub

    Private Sub cbN_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbN.CheckedChanged
        CreateContextString()
    End Sub

    Private Sub cbZ_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbZ.CheckedChanged
        CreateContextString()
    End Sub

    Private Sub cbB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbB.CheckedChanged
        CreateContextString()
    End Sub

    Private Sub cbT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbT.CheckedChanged
        CreateContextString()
    End Sub

    ''' <summary>
    ''' The extension is checked only when focus leaves the box, not on each keystroke.
    ''' </summary>
    Private Sub tbExecFile_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbExecFile.Leave
        CheckIfMakro()
    End Sub

    Private Sub tbMenueText_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMenueText.Leave
        CheckIfSeperator()
    End Sub

    ''' <summary>
    ''' The extension test ignores case: "tool.SwB" enables the macro group, while "run.exe" or a
    ''' name with no extension disables it.
    ''' </summary>
    Public Sub CheckIfMakro()
        If Not interactive Then Exit Sub

        Dim extension As String = ""

        extension = System.IO.Path.GetExtension(tbExecFile.Text).ToUpper
        If extension = ".SWP" Or extension = ".SWB" Then
            gbMacro.Enabled = True
        Else
            gbMacro.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' A separator line always passes. Otherwise OK is enabled only when all four required fields
    ''' are non-empty, both files exist and, for a macro, module and sub are filled. The empty tests
    ''' don't trim, so a menu text of spaces counts as filled.
    ''' </summary>
    Public Sub CheckIfAllFilled()
        If Not interactive Then Exit Sub

        If tbMenueText.Text.Trim = "--" Then
            TSB_OK.Enabled = True
            Exit Sub
        End If

        If tbMenueText.Text = "" Or _
           tbExecFile.Text = "" Or _
           tbIconFile.Text = "" Or _
           tbKontext.Text = "" Then
            TSB_OK.Enabled = False
            Exit Sub
        End If

        ' Placeholders are substituted before the test: "%EXEPATH%\a.bmp" with Exepath "D:\App" is
        ' checked as "D:\App\a.bmp".
        If Not System.IO.File.Exists(tbIconFile.Text.Replace("%EXEPATH%", Exepath).Replace("%MACROPATH%", Macropath)) Then
            TSB_OK.Enabled = False
            Exit Sub
        End If

        If Not System.IO.File.Exists(tbExecFile.Text.Replace("%EXEPATH%", Exepath).Replace("%MACROPATH%", Macropath)) Then
            TSB_OK.Enabled = False
            Exit Sub
        End If

        ' Module and sub are required either for a .swp or .swb file or whenever the macro group
        ' is enabled.
        If System.IO.Path.GetExtension(tbExecFile.Text.ToUpper) = ".SWP" Or _
           System.IO.Path.GetExtension(tbExecFile.Text.ToUpper) = ".SWB" _
            Or gbMacro.Enabled Then
            If tbModul.Text = "" Or tbSub.Text = "" Then
                TSB_OK.Enabled = False
                Exit Sub
            End If
        End If

        TSB_OK.Enabled = True
    End Sub

    ''' <summary>
    ''' Only direct children of the form are toggled. Controls inside a group box follow that
    ''' group's Enabled state, and tbMenueText stays editable so a separator can be turned back into
    ''' a normal line.
    ''' </summary>
    Public Sub CheckIfSeperator()
        If Not interactive Then Exit Sub
        If tbMenueText.Text.Trim <> "--" Then
            For Each ctrl As Control In Me.Controls
                If TypeOf ctrl Is TextBox Or TypeOf ctrl Is CheckBox Or TypeOf ctrl Is GroupBox Then
                    If ctrl.Name <> "tbMenueText" Then
                        ctrl.Enabled = True
                    End If
                End If
            Next
            btnOpenExec.Enabled = True
            btnOpenIcon.Enabled = True
            ' Re-enabling every group box would also enable gbMacro, so CheckIfMakro sets it again
            ' from the extension.
            CheckIfMakro()
        Else
            For Each ctrl As Control In Me.Controls
                If TypeOf ctrl Is TextBox Or TypeOf ctrl Is CheckBox Or TypeOf ctrl Is GroupBox Then
                    If ctrl.Name <> "tbMenueText" Then
                        ctrl.Enabled = False
                    End If
                End If
            Next
            btnOpenExec.Enabled = False
            btnOpenIcon.Enabled = False
        End If
    End Sub

    Private Sub tbMenueText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMenueText.TextChanged
        CheckIfSeperator()
        CheckIfAllFilled()
    End Sub

    Private Sub tbIconFile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbIconFile.TextChanged
        CheckIfAllFilled()
    End Sub

    Private Sub tbExecFile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbExecFile.TextChanged
        CheckIfAllFilled()
    End Sub

    Private Sub tbModul_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbModul.TextChanged
        CheckIfAllFilled()
    End Sub

    Private Sub tbSub_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSub.TextChanged
        CheckIfAllFilled()
    End Sub

    Private Sub tbKontext_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKontext.TextChanged
        CheckIfAllFilled()
    End Sub

    Private Sub TSB_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_OK.Click
        Dim Pathname As String = MainForm.LongPathname(tbIconFile.Text)
        ' A fresh buffer of six slots is built on each confirm, so no values survive from an
        ' earlier edit; a separator leaves all slots except icon and text empty.
        MainForm.DGVRowBuffer = New Object() {Nothing, "", "", "", "", ""}
        If tbMenueText.Text.Trim = "--" Then
            MainForm.DGVRowBuffer(MainForm.dgvColIcon) = New Bitmap(My.Resources.BtnSeparator)
            MainForm.DGVRowBuffer(MainForm.dgvColText) = "--"
        Else
            ' A missing icon shows an error and returns without closing, so the dialog stays open
            ' with its DialogResult unset.
            If System.IO.File.Exists(Pathname) Then
                MainForm.DGVRowBuffer(MainForm.dgvColIcon) = New Bitmap(Pathname)
            Else
                MessageBox.Show("Achtung! Icon-Datei " & vbCrLf & _
                                Pathname & vbCrLf & _
                                "nicht gefunden!", "Achtung", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            MainForm.DGVRowBuffer(MainForm.dgvColText) = tbMenueText.Text
            MainForm.DGVRowBuffer(MainForm.dgvColKontext) = tbKontext.Text
            MainForm.DGVRowBuffer(MainForm.dgvColIconName) = tbIconFile.Text
            If gbMacro.Enabled Then
                ' The entry is built in the same "VBA:file@module@sub" form that Load splits
                ' apart.
                MainForm.DGVRowBuffer(MainForm.dgvColExeFile) = "VBA:" & tbExecFile.Text & "@" & tbModul.Text & "@" & tbSub.Text
            Else
                MainForm.DGVRowBuffer(MainForm.dgvColExeFile) = tbExecFile.Text
            End If
            MainForm.DGVRowBuffer(MainForm.dgvColTooltipp) = tbTooltipp.Text
        End If
        ' Stores the last icon and exe folders that the browse buttons may have set; the Cancel
        ' path does not save them.
        My.Settings.Save()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub


    Private Sub TSB_EXIT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_EXIT.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Setting the text raises TextChanged, which disables the other inputs and enables OK.
    ''' </summary>
    Private Sub BtnSeparator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeparator.Click
        tbMenueText.Text = "--"
    End Sub

End Class

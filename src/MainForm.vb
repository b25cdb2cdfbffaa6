' Loads a menu definition file into a grid, lets the user add, edit, remove and reorder entries,
' and writes the file back in the same line format together with two icon strip bitmaps. Each
' entry is one grid row whose six cells follow the column constants. The edit dialog is opened
' with Editmode and its isNewLine flag set, and after OK the row values are taken from
' DGVRowBuffer. Every change to the rows or to the logo path calls CreateImageListFiles, which
' rebuilds ListImageSmall and ListImageLarge; SaveFile later stores these next to the menu file.
' Path placeholders are expanded and restored with the path text boxes, so GetRegistry must fill
' those boxes before ReadFile runs.
Imports System.IO

Public Class MainForm

    ''' <summary>
    ''' Application and section names passed to every GetSetting and SaveSetting call; changing them
    ''' moves where all three settings are read and stored.
    ''' </summary>
    Const RegAnwendung As String = "BRAVIBEX"
    Const RegSection As String = "Einstellungen"

    ''' <summary>
    ''' Holds the last Boolean returned by ReadFile or SaveFile and is only checked right after it
    ''' is set.
    ''' </summary>
    Dim result As Boolean

    ''' <summary>
    ''' Editmode is set to one of these values just before the EditMask dialog is shown.
    ''' </summary>
    Public Enum Editmodes
        e_Edit
        e_Add
    End Enum

    ''' <summary>
    ''' Used as the caption of several message boxes; the window title is built separately in
    ''' MainForm_Load.
    ''' </summary>
    Public Const FormTitle As String = "BRAVIBEX SYLERIX-Menü-Editor"

    'Definitionen der Spaltenbezeichnung und Spaltennummer des DataGridView
    Public Const dgvColIcon As Int32 = 0
    ''' <summary>
    ''' These indices must follow the designer's column order: icon image, text, context, icon file,
    ''' executable, tooltip. ReadFile, SaveFile, CreateImageListFiles and the edit dialog rely on it.
    ''' </summary>
    Public Const dgvColText As Int32 = 1
    Public Const dgvColKontext As Int32 = 2
    Public Const dgvColIconName As Int32 = 3
    Public Const dgvColExeFile As Int32 = 4
    Public Const dgvColTooltipp As Int32 = 5

    Public imageList As String()
    ''' <summary>
    ''' Both strips stay Nothing until CreateImageListFiles first builds them, which MainForm_Paint
    ''' checks before using the large one.
    ''' </summary>
    Public ListImageSmall As Image = Nothing
    Public ListImageLarge As Image = Nothing
    ''' <summary>
    ''' Six slots in grid column order, icon image first. TSB_EDIT_Click writes slot i into cell i,
    ''' so the buffer and the column constants must stay in the same order.
    ''' </summary>
    Public DGVRowBuffer As Object() = {Nothing, "", "", "", "", ""}
    Public Editmode As Editmodes

    ''' <summary>
    ''' Becomes True only at the end of MainForm_Load, so keyboard shortcuts do nothing while the
    ''' form is still loading.
    ''' </summary>
    Public Interactive As Boolean

    ''' <summary>
    ''' Ersetzt die Platzhalter im kurzen Pfadnamen (wie in der Menüdatei angegeben) 
    ''' gegen die Pfade aus der Einstellungen-Registry
    ''' </summary>
    ''' <param name="shortPathName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LongPathname(ByVal shortPathName As String) As String
        'Ersetzt die Platzhalter in einem Dateinamen aus der Konfiguration
        ' Placeholders are replaced in this order, macro path first. Example: "%MACROPATH%\a.bmp"
        ' with the macro path "C:\m" gives "C:\m\a.bmp". Text without a placeholder comes back
        ' unchanged.
        LongPathname = shortPathName.Replace("%MACROPATH%", tbMacropath.Text)
        ' An empty path box removes the placeholder without putting a path in its place: with an
        ' empty exe path, "%EXEPATH%\x.exe" becomes "\x.exe".
        LongPathname = LongPathname.Replace("%EXEPATH%", tbExepath.Text)
    End Function

    ''' <summary>
    ''' ersetzt die Pfade aus der Einstellungen-Registry gegen die Platzhalter im kurzen Pfadnamen (die Bezeichnung wie sie in der Menüdatei angegeben wird)
    ''' </summary>
    ''' <param name="Longpathname"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Shortpathname(ByVal Longpathname As String) As String
        Shortpathname = Longpathname
        ' Reverse of LongPathname. String.Replace raises ArgumentException for an empty search
        ' string, so an empty path box puts no placeholder back. SaveFile calls it for the logo
        ' path.
        If tbMacropath.Text <> "" Then Shortpathname = Shortpathname.Replace(tbMacropath.Text, "%MACROPATH%")
        ' The macro path is replaced first, so a macro path lying inside the exe path still gets
        ' its own placeholder: with exe "C:\p" and macro "C:\p\m", "C:\p\m\x.bmp" becomes
        ' "%MACROPATH%\x.bmp". String.Replace compares case-sensitively, so "c:\p" would not match
        ' "C:\p".
        If tbExepath.Text <> "" Then Shortpathname = Shortpathname.Replace(tbExepath.Text, "%EXEPATH%")
    End Function


    ''' <summary>
    ''' Every close, including Escape and the exit button, stores the current paths and file name.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveRegistry()
    End Sub

    Private Sub MainForm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim s As String
        ' Keys are matched by the upper-cased name of their KeyCode, so each branch below compares
        ' enum names such as "F5" or "DELETE".
        If Interactive = False Then Exit Sub
        If e.Control = True Then
            ' Pressing Ctrl alone also reaches this branch, with the name "CONTROLKEY", and is
            ' ignored.
            s = e.KeyCode.ToString.ToUpper
            If s = "S" Then
                TSB_SAVE_Click(Me, e)
            ElseIf s = "O" Then
                TSB_OPEN_Click(Me, e)
            ElseIf s = "CONTROLKEY" Then
            End If
        Else
            s = e.KeyCode.ToString.ToUpper
            If s = "F1" Then

            ElseIf s = "F5" Then
                TSB_RELOAD_Click(Me, e)
            ElseIf s = "RETURN" Or s = "ENTER" Then
                ' Mono names this key "Enter".
                DataGridView.Focus()
            ElseIf s = "DELETE" Then
                ' Delete and the plus keys act only when the grid has focus, so they keep working
                ' normally inside the text boxes.
                If DataGridView.Focused Then TSB_REMOVE_Click(Me, e)
            ElseIf s = "ADD" Then
                If DataGridView.Focused Then TSB_ADD_Click(Me, e)
            ElseIf s = "OEMPLUS" Then
                If DataGridView.Focused Then TSB_ADD_Click(Me, e)
            ElseIf s = "ESCAPE" Then
                ' Escape closes the form, which also saves the registry settings through
                ' FormClosing.
                TSB_EXIT_Click(Me, e)
            Else
                'OEMPLUS für +
            End If
        End If
    End Sub

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim breite As Integer
        Dim Version As String
        ' Deployment.CurrentVersion throws when the application was not deployed with ClickOnce,
        ' and the catch then falls back to the assembly version.
        If Not System.Diagnostics.Debugger.IsAttached Then
            ' published environment
            Try
                Version = My.Application.Deployment.CurrentVersion.ToString & " (Deploy)"
            Catch ex As Exception
                'visual studio environment
                Version = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " (local)"
            End Try
        Else
            ' development environment
            Version = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " (Debug)"
        End If
        ' The title is built from its own literal and not from FormTitle.
        Me.Text = "BRAVIBEX: BRAVIBEX SYLERIX-Menü-Editor" & " - Version " & Version

        'DataGridView leeren
        DataGridView.Rows.Clear()
        ' Welcher Pfad ist der für das Macroverzeichnis?
        GetRegistry()

        ToolTip1.AutoPopDelay = 5000
        ToolTip1.InitialDelay = 1000
        ToolTip1.ReshowDelay = 500
        ToolTip1.SetToolTip(tbMenuefile, "Dateiname der Menüdatei")
        ToolTip1.SetToolTip(lblMenuefile, "Dateiname der Menüdatei")

        ToolTip1.SetToolTip(tbMenueTitle, "Titel des Menüs- wird in der SolidWorks-Menüleiste angezeigt")
        ToolTip1.SetToolTip(lblMenutitle, "Titel des Menüs- wird in der SolidWorks-Menüleiste angezeigt")

        ToolTip1.SetToolTip(tbMacropath, "Pfad für Macro-Dateien, wird durch Platzhalter ""MACROPATH"" ersetzt")
        ToolTip1.SetToolTip(lblMacropath, "Pfad für Macro-Dateien, wird durch Platzhalter ""MACROPATH"" ersetzt")

        ToolTip1.SetToolTip(tbExepath, "Pfad für ausführbare Dateien, wird durch Platzhalter ""EXEPATH"" ersetzt")
        ToolTip1.SetToolTip(lblExepath, "Pfad für ausführbare Dateien, wird durch Platzhalter ""EXEPATH"" ersetzt")

        'eingebettete ToolBar auf die richtige Größe bringen
        For Each ctl As System.Windows.Forms.ToolStripItem In ToolStrip1.Items
            ' Separators get a fixed 10 px and buttons at least 90 px. The sum plus 20 px becomes
            ' the minimum form width: three 90 px buttons and one separator give 3*90+10+20 = 300.
            If ctl.Name.Contains("Separator") Then
                ctl.AutoSize = False
                ctl.Width = 10
                breite += ctl.Width
            ElseIf ctl.Name.Contains("TSB_") Then
                'Zeilenumbruch wird als Sonderzeichen /n dargestellt
                ctl.Text = ctl.Text.Replace("/n", vbCrLf)
                ' Buttons whose width is already 90 px or more keep their automatic size.
                If ctl.Width < 90 Then
                    ctl.AutoSize = False
                    ctl.Width = 90
                End If
                breite += ctl.Width
            End If
        Next

        breite += 20

        ' The minimum height is the height the form has at load time.
        MinimumSize = New Point(breite, Me.Size.Height)

        ' Dateinamen aus der Registry holen und die Datei einlesen
        If Not tbMenuefile.Text = "" Then
            ' At load, a file that cannot be opened gives no message, unlike a reload through
            ' TSB_RELOAD_Click.
            result = ReadFile()
        End If
        DataGridView.Focus()

        Interactive = True
    End Sub

    ''' <summary>
    ''' Builds two horizontal strips with one tile per grid row, then an info tile, then a logo
    ''' tile. Tiles are 16x16 in the small strip and 24x24 in the large one, and both strips are
    ''' shown in the picture boxes. With three rows and an existing logo file, the small strip is
    ''' 3*16+16+16 = 80 px wide and the large one 3*24+24+24 = 120 px.
    ''' </summary>
    Public Sub CreateImageListFiles()
        Dim IconFile As String()
        Dim i As Int32
        Dim j As Int32
        Dim smallHeight As Int32
        Dim smallWidth As Int32
        Dim largeWidth As Int32
        Dim largeHeight As Int32
        Dim FileName As String
        Dim BmpList() As Image

        ' On an empty grid nothing is rebuilt, and the picture boxes keep the images they already
        ' show.
        If DataGridView.Rows.Count <= 0 Then Exit Sub

        With DataGridView
            'Icons in der DataGridView in die ImageList kopieren
            ReDim Preserve IconFile(.Rows.Count - 1)
            For i = 0 To .Rows.Count - 1
                ' The icon name column holds the name as written in the file, so placeholders are
                ' expanded here before the file is checked.
                IconFile(i) = LongPathname(.Rows(i).Cells(dgvColIconName).Value.ToString)
            Next 'anschliessend i Zeile von datagridview um -1 einzubeziehen
        End With

        Try

            ' The widths are recounted from zero here and again before drawing, because the same
            ' variables serve first as the strip sizes and then as the x offset of the next tile.
            smallWidth = 0
            largeWidth = 0
            ListImageSmall = Nothing
            ListImageLarge = Nothing
            ReDim Preserve BmpList(0 To IconFile.Length - 1)

            For i = 0 To IconFile.Length - 1
                'SmallIcons
                If IconFile(i) = "" Then
                    'Bei Trennlinie das Bild eine wsnderplatte verwenden
                    BmpList(i) = My.Resources.BtnSeparator
                Else
                    ' An empty icon name, as ReadFile leaves it for "--" rows, gets the separator
                    ' image. A name whose file is missing gets a marker image instead.
                    If File.Exists(IconFile(i)) Then
                        BmpList(i) = Image.FromFile(IconFile(i))
                    Else
                        BmpList(i) = My.Resources.BtnRemovePressed_24x24
                    End If
                End If
                ListImageSmall = BmpList(i)
                ' The heights are set inside the loop, which always runs at least once because an
                ' empty grid has already exited.
                smallHeight = 16
                smallWidth = smallWidth + 16
                ListImageLarge = BmpList(i)
                largeHeight = 24
                largeWidth = largeWidth + 24
            Next
            'Icons für LogoIcon und
            smallWidth += 16
            ' This makes room for the info tile that is appended after the row tiles.
            largeWidth += 24
            'Platzhalter-Icon
            'fürs Platzhalter-Icon Platz reservieren
            ReDim Preserve BmpList(0 To BmpList.GetUpperBound(0) + 1)
            ' BmpList is grown by one slot at a time, so the info tile sits right after the last
            ' row tile and the logo slot comes after it.
            BmpList(BmpList.GetUpperBound(0)) = My.Resources.Red_Info_24x24

            'Ermittlung des MACRO-LogoIcon 
            FileName = LongPathname(tbToolbarIcon.Text)
            ' The logo slot is always appended and starts with a resource image. A logo file that
            ' exists replaces that image and also widens the strips by one tile.
            ReDim Preserve BmpList(0 To BmpList.GetUpperBound(0) + 1)
            BmpList(BmpList.GetUpperBound(0)) = My.Resources.BtnRemovePressed_16x16
            If File.Exists(FileName) Then
                tbToolbarIcon.BackColor = Color.White
                smallWidth += 16
                largeWidth += 24
                BmpList(BmpList.GetUpperBound(0)) = Bitmap.FromFile(FileName)
            Else
                ' The red background marks a logo path that, after placeholder expansion, names no
                ' existing file.
                tbToolbarIcon.BackColor = Color.IndianRed
                ' An empty FileName tells the disposal step at the end that the logo slot holds a
                ' resource image, which it skips.
                FileName = ""
            End If
            'neue ImageList erstellen
            ListImageSmall = New Bitmap(smallWidth, smallHeight)
            ' A fresh pair of bitmaps is created on every rebuild, sized from the widths counted
            ' above.
            ListImageLarge = New Bitmap(largeWidth, largeHeight)
            '#########################################
            smallWidth = 0
            largeWidth = 0
            'Kleine Bilder
            Using g As Graphics = Graphics.FromImage(ListImageSmall)
                'alten Inhalt löschen
                g.Clear(System.Drawing.SystemColors.AppWorkspace)
                Dim destRect As Rectangle

                For j = 0 To BmpList.Length - 1
                    ' DrawImage scales every tile into its rectangle, so a source icon of any size
                    ' ends up 16x16 here and 24x24 in the large strip.
                    destRect = New Rectangle(smallWidth, 0, 16, 16)
                    g.DrawImage(BmpList(j), destRect)
                    smallWidth += 16
                Next
                pbImageListSmall.Width = ListImageSmall.Width
                pbImageListSmall.Image = ListImageSmall
            End Using
            '#########################################
            'Großen Bilder
            Using g As Graphics = Graphics.FromImage(ListImageLarge)
                'alten Inhalt löschen
                g.Clear(System.Drawing.SystemColors.AppWorkspace)
                Dim destRect2 As Rectangle
                For j = 0 To BmpList.Length - 1
                    destRect2 = New Rectangle(largeWidth, 0, 24, 24)
                    g.DrawImage(BmpList(j), destRect2)
                    largeWidth += 24
                Next
                pbImageListLarge.Width = ListImageLarge.Width
                pbImageListLarge.Image = ListImageLarge

            End Using
            ' The icons and the logo loaded from files are released, so the files are not kept open.
            For j = 0 To IconFile.Length - 1
                ' Only images loaded from existing files are disposed; separator and marker tiles
                ' come from resources. An empty name fails File.Exists and is skipped.
                If File.Exists(IconFile(j)) Then BmpList(j).Dispose()
            Next
            If FileName <> "" Then BmpList(BmpList.GetUpperBound(0)).Dispose()

        Catch ex As Exception

        End Try
        '#########################################
        pbImageListSmall.Refresh()
        ' Any exception above ends the rebuild without a message, but both picture boxes are still
        ' repainted.
        pbImageListLarge.Refresh()
    End Sub

    ''' <summary>
    ''' Liest die Mendatei ein und prüft auf Gültigkeit.
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Function ReadFile()
        ' ReadFile returns False without touching the grid when the file cannot be opened.
        ' Otherwise it replaces the title, the logo and all rows, then rebuilds the strips and
        ' returns True.
        Dim index As Byte
        Dim bmp As Bitmap
        Dim Filename As String
        Dim resultarray() As String
        Dim fs As System.IO.FileStream
        Dim sr As IO.StreamReader
        Dim line As String
        Dim rowbufferarray() As Object = {Nothing, "", "", "", "", ""}

        Try
            ' The file is opened read-only and other readers are allowed. On failure only the row
            ' count label is refreshed.
            fs = New IO.FileStream(tbMenuefile.Text, FileMode.Open, FileAccess.Read, FileShare.Read)
        Catch ex As Exception
            lblRowCount.Text = DataGridView.Rows.Count.ToString
            Return False
        End Try
        ' The marker images stay in the picture boxes until CreateImageListFiles runs at the end.
        pbImageListLarge.Image = My.Resources.BtnRemovePressed_24x24
        pbImageListSmall.Image = My.Resources.BtnRemovePressed_16x16
        Status("Lese Datei ...")
        ' Setting this text raises tbToolbarIcon_TextChanged, which rebuilds the strips from the
        ' rows the grid holds at that moment.
        tbToolbarIcon.Text = ""
        ' SaveFile writes with the same ISO-8859-1 encoding, so umlauts in menu texts survive a
        ' load and save.
        sr = New IO.StreamReader(fs, System.Text.Encoding.GetEncoding("iso8859-1"))
        Using sr
            DataGridView.Rows.Clear()
            tbMenueTitle.Text = ""
            ' Lines whose first character is "#" and blank lines are skipped. A comment indented
            ' by a space is not treated as a comment.
            Do While sr.Peek <> -1
                line = sr.ReadLine
                If Strings.Left(line, 1) <> "#" And Trim(line) <> "" Then
                    ' The buffer is reset for every line so that no value from the previous entry
                    ' carries over into this one.
                    For index = 1 To UBound(rowbufferarray)
                        rowbufferarray(index) = ""
                    Next
                    rowbufferarray(dgvColIcon) = Nothing
                    If Strings.Left(line, 6) = "MENUE:" Then
                        ' The title is upper-cased as it is read: "MENUE:Tools" gives "TOOLS".
                        tbMenueTitle.Text = line.ToUpper.Replace("MENUE:", "")
                    ElseIf Strings.Left(line, 5) = "LOGO:" Then
                        ' Placeholders are expanded before the prefix is removed. With the macro
                        ' path "C:\m", "LOGO:%MACROPATH%\logo.bmp" becomes "C:\m\logo.bmp". The
                        ' text box holds the expanded path, and SaveFile shortens it again.
                        tbToolbarIcon.Text = LongPathname(line).Replace("LOGO:", "")
                        If File.Exists(tbToolbarIcon.Text) Then pbToolbarIcon.Image = New Bitmap(tbToolbarIcon.Text)
                    Else
                        ' A "--" line becomes a row with the separator image, the text "--" and
                        ' empty other cells.
                        If line.Trim = "--" Then
                            'Sepperator
                            rowbufferarray(dgvColIcon) = My.Resources.BtnSeparator
                            rowbufferarray(dgvColText) = "--"
                        Else
                            ' Field k of the line goes into grid column k+1: text, context, icon
                            ' file, executable, tooltip.
                            resultarray = line.Split("|")
                            For index = 0 To UBound(resultarray)
                                ' Only the first five fields are used. "A|ZT|a.bmp|a.exe|Hint|x"
                                ' drops "x", and a line with fewer fields leaves the remaining
                                ' cells empty.
                                If index < UBound(rowbufferarray) Then
                                    rowbufferarray(index + 1) = resultarray(index)
                                    ' The icon name cell keeps the field exactly as written,
                                    ' placeholders included, while the image cell gets the loaded
                                    ' bitmap. CreateImageListFiles expands the name again, and
                                    ' SaveFile writes it back unchanged.
                                    If index = 2 Then
                                        'Bitmap zuweisen, wenn vorhanden, ansonsten Platzhaltericon
                                        Filename = resultarray(index)
                                        Filename = LongPathname(Filename)
                                        ' An empty icon field leaves the image cell Nothing. A
                                        ' missing file shows one message per row and uses the
                                        ' marker image.
                                        If Not Filename = "" Then
                                            If File.Exists(Filename) Then
                                                bmp = New Bitmap(Filename)
                                            Else
                                                MessageBox.Show("Bitmap " & Filename & " konnte nicht geladen werden!", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                bmp = New Bitmap(My.Resources.BtnRemovePressed_16x16)
                                            End If
                                            rowbufferarray(dgvColIcon) = bmp
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        ' Only separators and menu entries become rows; the MENUE and LOGO lines
                        ' fill the text boxes.
                        DataGridView.Rows.Add(rowbufferarray)
                    End If
                End If
            Loop
            fs.Close()
        End Using

        Status("")
        DataGridView.Focus()
        lblRowCount.Text = DataGridView.Rows.Count.ToString
        ' The strips are rebuilt after all rows are in place.
        CreateImageListFiles()
        Return True
    End Function

    ''' <summary>
    ''' schreibt die Menüzeilen des DataGridView in die Menüdatei und 
    ''' speichert die ListBitmaps neben der Menüdatei
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SaveFile()
        ' SaveFile checks the title, then the file name, then the directory, and returns False
        ' with a message at the first problem. Otherwise it writes the menu file and both strip
        ' bitmaps.
        Dim zeilenkopf As String
        Dim zeilennummer As Byte
        Dim fs As FileStream

        If Trim(tbMenueTitle.Text) = "" Then
            MessageBox.Show("Bitte einen Titel für das Menü eingeben!", "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        If Trim(tbMenuefile.Text) = "" Then
            MessageBox.Show("Bitte einen Dateinamen eingeben!", "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' A name without extension gets ".men", and the box shows it: "C:\x\menu" becomes
        ' "C:\x\menu.men".
        If IO.Path.GetExtension(tbMenuefile.Text) = "" Then
            tbMenuefile.Text = tbMenuefile.Text & ".men"
        End If
        ' A bare name such as "menu.men" has no directory part and is refused.
        If IO.Path.GetDirectoryName(tbMenuefile.Text) = "" Then
            MessageBox.Show("Datei kann nicht gespeichert werden. Keine Verzeichnisangabe oder Verzeichnis ungültig!", FormTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Try
            ' FileMode.Create empties an existing file before any row is written.
            fs = New FileStream(tbMenuefile.Text, FileMode.Create, FileAccess.Write, FileShare.Read)
        Catch ex As Exception
            MessageBox.Show("Menüdatei konnte nicht erstellt werden!", FormTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Status("Speichere Datei " & tbMenuefile.Text)
        ' The writer and the file are closed also when writing fails.
        Using sw As New StreamWriter(fs, System.Text.Encoding.GetEncoding("iso8859-1"))

            ' The header documents the format for people editing the file by hand; ReadFile skips
            ' it because every line starts with "#".
            sw.WriteLine("# Menüdefinition")
            sw.WriteLine("# Menüdatei erstellt mit SYLERIX-Menue-Editor Version 2")
            sw.WriteLine("# Aufbau:")
            sw.WriteLine("# Kommentare mit Gartenzaun")
            sw.WriteLine("# Menütitel wird mit MENUE:<Menüname> eingeleitet")
            sw.WriteLine("# Menüzeile: 1. Menütext, ")
            sw.WriteLine("#           2. Kontext: Z=Zeichnung, B=Baugruppe, T=Part, N=nichts geöffnet, Kombinationen möglich, z.B. ZP")
            sw.WriteLine("#           3. BMP-Bild für Menüeintrag, 16x16 Pixel,")
            sw.WriteLine("#           4. Dateiname mit Pfad des ausführbaren Programmes,")
            sw.WriteLine("#           5. Hint (Beschreibung in der SYLERIX-Statuszeile)")
            sw.WriteLine("#")
            sw.WriteLine("# Alle Einträge mit | getrennt")
            sw.WriteLine("# Beispiel:  Programm1|ZT|c:\bilder\Bitmap1.bmp|c:\programme\programm1\Programm1.exe")
            sw.WriteLine("# VBA-Makros müssen in dieser Form angegeben werden (Spalte 4):")
            sw.WriteLine("#           VBA:<Dateiname>@<Modulname>@<Sub-Name>")
            sw.WriteLine("# Trennlinie bzw. Abstand wird mit -- angegeben")
            sw.WriteLine("#")
            sw.WriteLine("# Platzhalter für ausführbare Programme: %EXEPATH%")
            sw.WriteLine("# %EXEPATH% wird ersetzt durch den Registry-Eintrag")
            sw.WriteLine("# [HKEY_CURRENT_USER\Software\VB and VBA Program Settings\BRAVIBEX\Einstellungen], Zeichenfolge ""SYLERIX-VB-PATH""")
            sw.WriteLine("# Wenn dieser Registry-Eintrag nicht existiert, wird hier ""C:\Program Files (x86)"" verwendet")
            sw.WriteLine("#")
            sw.WriteLine("# Platzhalter für ausführbare Programme: %MACROPATH%")
            sw.WriteLine("# %MACROPATH% wird ersetzt durch den Registry-Eintrag")
            sw.WriteLine("# [HKEY_CURRENT_USER\Software\VB and VBA Program Settings\BRAVIBEX\Einstellungen], Zeichenfolge ""SYLERIX-MACRO-PATH""")
            sw.WriteLine("# Wenn dieser Registry-Eintrag nicht existiert, wird hier ""c:\programme\solidworks\macros"" verwendet")
            sw.WriteLine("#")
            sw.WriteLine("##################################################################")
            sw.WriteLine("#")
            sw.WriteLine("# Menütitel:")
            ' The title is written trimmed and without case change; ReadFile upper-cases it on the
            ' next load.
            sw.WriteLine("MENUE:" & Trim(tbMenueTitle.Text))
            sw.WriteLine("#")
            sw.WriteLine("# LOGO-Bitmap (BMP-Datei mit vorzugsweise 24x24 Pixeln)")
            ' The logo path gets its placeholders back here, while icon names are written exactly
            ' as they stand in the grid.
            sw.WriteLine("LOGO:" & Shortpathname(Trim(tbToolbarIcon.Text)))
            sw.WriteLine("#")
            sw.WriteLine("# Inhalt:")
            If (DataGridView.Rows.Count > 0) Then
                For zeilennummer = 0 To DataGridView.Rows.Count - 1
                    With Me.DataGridView
                        ' Rows with an empty or blank text are not written at all. A "--" row is
                        ' written alone, and a Nothing cell joins as an empty field.
                        zeilenkopf = .Rows(zeilennummer).Cells(dgvColText).Value
                        If Not Trim(zeilenkopf) = "" Then
                            If Not zeilenkopf = "--" Then
                                zeilenkopf = zeilenkopf & "|" & .Rows(zeilennummer).Cells(dgvColKontext).Value
                                ' The fields follow the order ReadFile expects:
                                ' text|context|icon|executable|tooltip.
                                zeilenkopf = zeilenkopf & "|" & .Rows(zeilennummer).Cells(dgvColIconName).Value
                                zeilenkopf = zeilenkopf & "|" & .Rows(zeilennummer).Cells(dgvColExeFile).Value
                                zeilenkopf = zeilenkopf & "|" & .Rows(zeilennummer).Cells(dgvColTooltipp).Value
                            End If 'Text = "--"
                            sw.WriteLine(zeilenkopf)
                        End If
                    End With
                Next 'zeilennummer
            Else
                ' With no rows the file still gets the header, the title and the logo line.
                MessageBox.Show("Keine Zeilen zum Schreiben vorhanden.", FormTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            sw.Close()
        End Using
        fs.Close()
        Status("Speichere ListBitmaps ...")
        Try
            ' The strips go next to the menu file: "C:\x\menu.men" gives
            ' "C:\x\menu_LargeImage.bmp" and "C:\x\menu_SmallImage.bmp". A failure here returns
            ' False after the menu file has already been written.
            ListImageLarge.Save(Path.Combine(Path.GetDirectoryName(tbMenuefile.Text), Path.GetFileNameWithoutExtension(tbMenuefile.Text) & "_LargeImage.bmp"), System.Drawing.Imaging.ImageFormat.Bmp)
            ListImageSmall.Save(Path.Combine(Path.GetDirectoryName(tbMenuefile.Text), Path.GetFileNameWithoutExtension(tbMenuefile.Text) & "_SmallImage.bmp"), System.Drawing.Imaging.ImageFormat.Bmp)
        Catch ex As Exception
            MessageBox.Show("ListBitmaps konnten nicht erstellt werden!", FormTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Status("")
        Return True
    End Function

    Public Sub GetRegistry()
        ' GetSetting reads HKEY_CURRENT_USER\Software\VB and VBA Program
        ' Settings\BRAVIBEX\Einstellungen. Only the exe path has a non-empty default.
        tbMenuefile.Text = GetSetting(RegAnwendung, RegSection, "SYLERIX-USERMENUFILE", "")
        tbMacropath.Text = GetSetting(RegAnwendung, RegSection, "SYLERIX-MACRO-PATH", "")
        tbExepath.Text = GetSetting(RegAnwendung, RegSection, "SYLERIX-VB-PATH", "C:\Program Files (x86)")
    End Sub

    ''' <summary>
    ''' Blank boxes are skipped, so clearing a box keeps the previously stored value instead of
    ''' erasing it. The stored values are trimmed.
    ''' </summary>
    Public Sub SaveRegistry()
        If Not Trim(tbMacropath.Text) = "" Then SaveSetting(RegAnwendung, RegSection, "SYLERIX-MACRO-PATH", Trim(tbMacropath.Text))
        If Not Trim(tbExepath.Text) = "" Then SaveSetting(RegAnwendung, RegSection, "SYLERIX-VB-PATH", Trim(tbExepath.Text))
        If Not Trim(tbMenuefile.Text) = "" Then SaveSetting(RegAnwendung, RegSection, "SYLERIX-USERMENUFILE", Trim(tbMenuefile.Text))
    End Sub

    ''' <summary>
    ''' Anzeige einer Statusmeldung in der Symbolleiste am unteren Formularende
    ''' </summary>
    ''' <param name="txt"></param>
    ''' <remarks></remarks>
    Public Sub Status(ByVal txt As String)
        ' An empty message shows "Bereit".
        If txt = "" Then txt = "Bereit"
        TSStatusLabel.Text = txt
    End Sub

    ''' <summary>
    ''' TSB_EDIT_Click works on the grid's current cell and not on the row index carried in the
    ''' event arguments.
    ''' </summary>
    Private Sub DataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView.CellDoubleClick
        TSB_EDIT_Click(sender, e)
    End Sub

    Private Sub TSB_EXIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_EXIT.Click
        ' Close raises FormClosing, which saves the registry settings.
        Close()
    End Sub

    Private Sub TSB_SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_SAVE.Click
        Status("Datei speichern ...")
        ' The logo file must exist before anything is written. Paths and status follow only a
        ' successful save.
        If Not File.Exists(tbToolbarIcon.Text) Then
            MessageBox.Show("Bitte erst gültige Bitmap für Toolbox-Logo auswählen!", "Fehler beim Speichern!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        result = SaveFile()
        If Not result Then Exit Sub
        SaveRegistry()
        Status("Datei gespeichert.")
    End Sub

    Private Sub TSB_OPEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_OPEN.Click
        Status("Datei öffnen ...")
        ' The dialog starts in the folder of the current menu file and with its name preselected.
        Dim s As String = Trim(tbMenuefile.Text)
        If Not s = "" Then
            OpenFileDialog1.FileName = Path.GetFileName(s)
            OpenFileDialog1.InitialDirectory = Path.GetDirectoryName(s)
        End If
        OpenFileDialog1.Filter = "Menüdateien *.men|*.men"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            tbMenuefile.Text = OpenFileDialog1.FileName
            ' Only a confirmed choice changes the file name and reloads; after a cancel the grid
            ' stays as it is.
            TSB_RELOAD_Click(sender, e)
        End If
    End Sub

    Private Sub TSB_RELOAD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_RELOAD.Click
        ' If the file cannot be opened, the grid keeps its rows; otherwise any unsaved changes are
        ' replaced by the file's contents.
        Status("Datei neu lesen ...")
        result = ReadFile()
        If Not result Then
            MessageBox.Show("Fehler beim Einlesen der Menüdatei " & tbMenuefile.Text, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Status("Datei " & tbMenuefile.Text & " neu gelesen.")
    End Sub

    ''' <summary>
    ''' The four move handlers copy all six cell values of the current row, insert the copy at the
    ''' target position, and remove the original by its shifted index. Here, with the current row 3,
    ''' the copy goes to index 2, the original moves down to 4 and is removed, and row 2 becomes
    ''' current.
    ''' </summary>
    Private Sub TSB_Up1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Up1.Click
        Dim selcelrow As Int32
        Dim rowindex As Int32
        Dim rowbufferarray() As Object = {Nothing, "", "", "", "", ""}

        If DataGridView.CurrentCell Is Nothing Then Exit Sub
        selcelrow = DataGridView.CurrentCell.RowIndex
        If selcelrow = 0 Then Exit Sub
        For rowindex = 0 To UBound(rowbufferarray)
            rowbufferarray(rowindex) = DataGridView.Rows(selcelrow).Cells(rowindex).Value
        Next
        DataGridView.Rows.Insert(selcelrow - 1, rowbufferarray)
        ' After the insert above it, the original sits one index lower, at selcelrow+1.
        DataGridView.Rows.Remove(DataGridView.Rows(selcelrow + 1))
        DataGridView.CurrentCell = DataGridView.Rows(selcelrow - 1).Cells(dgvColText)
        CreateImageListFiles()
    End Sub

    Private Sub TSB_UpAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_UpAll.Click
        Dim selcelrow As Int32
        Dim rowindex As Int32
        Dim rowbufferarray() As Object = {Nothing, "", "", "", "", ""}

        If DataGridView.CurrentCell Is Nothing Then Exit Sub
        selcelrow = DataGridView.CurrentCell.RowIndex
        If selcelrow = 0 Then Exit Sub
        For rowindex = 0 To UBound(rowbufferarray)
            rowbufferarray(rowindex) = DataGridView.Rows(selcelrow).Cells(rowindex).Value
        Next
        ' Inserting at the top shifts the original to selcelrow+1, which is then removed.
        DataGridView.Rows.Insert(0, rowbufferarray)
        DataGridView.Rows.Remove(DataGridView.Rows(selcelrow + 1))
        DataGridView.CurrentCell = DataGridView.Rows(0).Cells(dgvColText)
        CreateImageListFiles()
    End Sub

    Private Sub TSB_Dn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Dn1.Click
        Dim selcelrow As Int32
        Dim rowindex As Int32
        Dim rowbufferarray() As Object = {Nothing, "", "", "", "", ""}

        If DataGridView.CurrentCell Is Nothing Then Exit Sub
        selcelrow = DataGridView.CurrentCell.RowIndex
        If selcelrow = DataGridView.Rows.Count - 1 Then Exit Sub
        For rowindex = 0 To UBound(rowbufferarray)
            rowbufferarray(rowindex) = DataGridView.Rows(selcelrow).Cells(rowindex).Value
        Next
        ' The copy is inserted below the following row. With the current row 1, it goes to index
        ' 3, the original at 1 is removed, and the copy ends at 2.
        DataGridView.Rows.Insert(selcelrow + 2, rowbufferarray)
        DataGridView.Rows.Remove(DataGridView.Rows(selcelrow))
        DataGridView.CurrentCell = DataGridView.Rows(selcelrow + 1).Cells(dgvColText)
        CreateImageListFiles()

    End Sub

    Private Sub TSB_DnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_DnAll.Click
        Dim selcelrow As Int32
        Dim rowindex As Int32
        Dim rowbufferarray() As Object = {Nothing, "", "", "", "", ""}

        If DataGridView.CurrentCell Is Nothing Then Exit Sub
        selcelrow = DataGridView.CurrentCell.RowIndex
        If selcelrow = DataGridView.Rows.Count - 1 Then Exit Sub
        For rowindex = 0 To UBound(rowbufferarray)
            rowbufferarray(rowindex) = DataGridView.Rows(selcelrow).Cells(rowindex).Value
        Next
        ' The copy is appended, and removing the original leaves it as the last row.
        DataGridView.Rows.Add(rowbufferarray)
        DataGridView.Rows.Remove(DataGridView.Rows(selcelrow))
        DataGridView.CurrentCell = DataGridView.Rows(DataGridView.Rows.Count - 1).Cells(dgvColText)
        CreateImageListFiles()
    End Sub

    Private Sub TSB_ADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_ADD.Click
        ' Editmode and isNewLine are set before the dialog opens.
        Editmode = Editmodes.e_Add
        EditMask.isNewLine = True
        If EditMask.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Without a current cell the new row is appended; otherwise it is inserted above the
            ' current row. Mono's CurrentCellAddress does not follow a row inserted above it, so
            ' the current cell's own row index is taken.
            If DataGridView.CurrentCell Is Nothing Then
                DataGridView.Rows.Add(DGVRowBuffer)
            Else
                DataGridView.Rows.Insert(DataGridView.CurrentCell.RowIndex, DGVRowBuffer)
            End If
            ' A new empty buffer makes the next add start from blank values.
            DGVRowBuffer = {Nothing, "", "", "", "", ""}
            lblRowCount.Text = DataGridView.Rows.Count.ToString
            CreateImageListFiles()
        Else
            ' The user canceled. Do nothing. 
        End If
    End Sub

    Private Sub TSB_EDIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_EDIT.Click
        ' Without a current row, e.g. on an empty grid, there is nothing to edit.
        If DataGridView.CurrentCell Is Nothing Then Exit Sub
        Editmode = Editmodes.e_Edit
        EditMask.isNewLine = False
        If EditMask.ShowDialog() = Windows.Forms.DialogResult.OK Then
            With DataGridView.Rows(DataGridView.CurrentCell.RowIndex)
                ' Each buffer slot goes into the cell with the same index, which holds as long as
                ' the buffer follows the column constants.
                For i As Int32 = 0 To DGVRowBuffer.GetUpperBound(0)
                    .Cells(i).Value = DGVRowBuffer(i)
                Next
            End With
            CreateImageListFiles()
        Else
            ' The user canceled. Do nothing. 
        End If
    End Sub

    Private Sub TSB_REMOVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_REMOVE.Click
        With DataGridView
            If .SelectedRows.Count > 0 Then
                ' Only fully selected rows are removed; a selected cell alone removes nothing.
                ' Walking from the end keeps every index valid, because each removal shortens
                ' SelectedRows by one.
                For i As Int32 = .SelectedRows.Count - 1 To 0 Step -1
                    .Rows.RemoveAt(.SelectedRows.Item(i).Index)
                Next
            End If
        End With
        lblRowCount.Text = DataGridView.Rows.Count.ToString
        CreateImageListFiles()
    End Sub

    Private Sub MainForm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If ListImageLarge Is Nothing Then Exit Sub
        ' The large strip's box is limited to the space between its left edge and the grid's right
        ' edge. With the grid at x 12 and 600 px wide and the box at x 100, the limit is 512 px,
        ' so a 720 px strip is cut to 512.
        pbImageListLarge.Width = Math.Min(ListImageLarge.Width, DataGridView.Location.X + (DataGridView.Width - (pbImageListLarge.Location.X)))
    End Sub

    Private Sub DataGridView_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView.CellContentClick

    End Sub

    ''' <summary>
    ''' This fires for every removal, including the clear in ReadFile and the move buttons, so the
    ''' count label stays current.
    ''' </summary>
    Private Sub DataGridView_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView.RowsRemoved
        lblRowCount.Text = DataGridView.Rows.Count.ToString
    End Sub

    ''' <summary>
    ''' Every change of the logo path, whether typed, chosen in the dialog or set by ReadFile,
    ''' rebuilds both strips.
    ''' </summary>
    Private Sub tbToolbarIcon_TextChanged(sender As Object, e As EventArgs) Handles tbToolbarIcon.TextChanged
        CreateImageListFiles()
    End Sub

    ''' <summary>
    ''' Shares OpenFileDialog1 with TSB_OPEN_Click, so each handler sets its own filter and start
    ''' folder before showing it.
    ''' </summary>
    Private Sub BtnToolbarIcon_Click(sender As Object, e As EventArgs) Handles BtnToolbarIcon.Click
        Status("Toolbar-Icon öffnen ...")
        Dim s As String = Trim(tbToolbarIcon.Text)
        If Not s = "" Then
            OpenFileDialog1.FileName = Path.GetFileName(s)
            OpenFileDialog1.InitialDirectory = Path.GetDirectoryName(s)
        End If
        OpenFileDialog1.Filter = "Bitmap *.bmp|*.bmp"
        ' Setting the text rebuilds the strips, and the picture box shows the chosen bitmap as a
        ' preview.
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            tbToolbarIcon.Text = OpenFileDialog1.FileName
            pbToolbarIcon.Image = New Bitmap(OpenFileDialog1.FileName)
        End If
    End Sub
End Class

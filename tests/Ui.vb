Imports System.Reflection
Imports ObvaNia

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user does: the main form as My.Application starts it, keys through the
''' forms' KeyDown, and modal windows answered while they are open.
''' </summary>
Friend Module Ui
    Public Const App As String = "BRAVIBEX"
    Public Const Section As String = "Einstellungen"

    ''' <summary>Clears the registry settings, stores the given ones and drops the main form.</summary>
    Sub Settings(Optional menuFile As String = "", Optional macroPath As String = "", Optional exePath As String = "")
        Try
            DeleteSetting(App)
        Catch ex As ArgumentException
        End Try
        If menuFile <> "" Then SaveSetting(App, Section, "SYLERIX-USERMENUFILE", menuFile)
        If macroPath <> "" Then SaveSetting(App, Section, "SYLERIX-MACRO-PATH", macroPath)
        If exePath <> "" Then SaveSetting(App, Section, "SYLERIX-VB-PATH", exePath)
        Global.ObvaNia.My.MyProject.Forms.MainForm = Nothing
    End Sub

    ''' <summary>Shows a new main form on the given registry settings.</summary>
    Function Start(Optional menuFile As String = "", Optional macroPath As String = "", Optional exePath As String = "") As MainForm
        Settings(menuFile, macroPath, exePath)
        Dim f As MainForm = Global.ObvaNia.My.MyProject.Forms.MainForm
        Answer(Sub() f.Show())
        Return f
    End Function

    ''' <summary>Starts the main form on a fixture folder's menu file and paths.</summary>
    Function Start(fx As Fixture, Optional menuName As String = "tools.men") As MainForm
        Return Start(Path.Combine(fx.Dir, menuName), fx.Mac, fx.Exe)
    End Function

    Sub Press(target As Control, key As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {New KeyEventArgs(key)})
    End Sub

    ''' <summary>
    ''' Runs action; every modal window that it opens is given to onEditMask when it is the
    ''' edit dialog, else its accept button is clicked. Returns their messages, or captions. A
    ''' window is answered half a second after it opened, as Mono's file dialog makes thumbnails
    ''' until then. A failure inside onEditMask closes the window and is thrown once action returns.
    ''' </summary>
    Function Answer(action As Action, Optional onEditMask As Action(Of EditMask) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim opened = Application.OpenForms.Cast(Of Form).ToDictionary(Function(d) d, Function(d) Date.MinValue)
        Dim failure As Exception = Nothing
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each d As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If Not d.Modal OrElse Not d.Visible Then Continue For
                                       If Not opened.ContainsKey(d) Then
                                           opened(d) = Date.Now
                                           Dim message = d.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                           seen.Add(If(message Is Nothing, d.Text, CStr(message.GetValue(d))))
                                       End If
                                       If opened(d) = Date.MinValue OrElse Date.Now - opened(d) < TimeSpan.FromSeconds(0.5) Then Continue For
                                       opened(d) = Date.MinValue
                                       If TypeOf d Is EditMask AndAlso onEditMask IsNot Nothing Then
                                           Try
                                               onEditMask(DirectCast(d, EditMask))
                                           Catch ex As Exception
                                               failure = ex
                                               d.Close()
                                           End Try
                                       ElseIf d.AcceptButton IsNot Nothing Then
                                           d.AcceptButton.PerformClick()
                                       Else
                                           d.Close()
                                       End If
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Return seen
    End Function

    Function Texts(f As MainForm) As String()
        Return f.DataGridView.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(MainForm.dgvColText).Value)).ToArray()
    End Function

    ''' <summary>The five text cells of a grid row.</summary>
    Function Row(f As MainForm, i As Integer) As String()
        Return f.DataGridView.Rows(i).Cells.Cast(Of DataGridViewCell).Skip(1).Select(Function(c) CStr(c.Value)).ToArray()
    End Function

    Function Pixel(img As Image, x As Integer, y As Integer) As Integer
        Return DirectCast(img, Bitmap).GetPixel(x, y).ToArgb()
    End Function
End Module

''' <summary>A temporary folder with icons, a logo, a program, a macro and menu files.</summary>
Friend Class Fixture
    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "obvania-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Mac As String = Path.Combine(Dir, "mac")
    Public ReadOnly Exe As String = Path.Combine(Dir, "exe")
    Public ReadOnly Logo As String = Path.Combine(Dir, "logo.bmp")

    Sub New()
        Directory.CreateDirectory(Mac)
        Directory.CreateDirectory(Exe)
        Bmp(Path.Combine(Mac, "a.bmp"), 16, Color.Red)
        Bmp(Path.Combine(Exe, "b.bmp"), 16, Color.Blue)
        Bmp(Logo, 24, Color.Lime)
        File.WriteAllText(Path.Combine(Exe, "prog.exe"), "")
        File.WriteAllText(Path.Combine(Mac, "m.swp"), "")
    End Sub

    Private Shared Sub Bmp(file As String, size As Integer, c As Color)
        Using b As New Bitmap(size, size)
            Using g = Graphics.FromImage(b)
                g.Clear(c)
            End Using
            b.Save(file, Imaging.ImageFormat.Bmp)
        End Using
    End Sub

    ''' <summary>Writes a menu file in ISO-8859-1; with no lines, a title, a logo and three rows.</summary>
    Function Menu(Optional name As String = "tools.men", Optional lines As String() = Nothing) As String
        If lines Is Nothing Then lines = {"MENUE:Tools", "LOGO:%MACROPATH%/../logo.bmp",
            "Eins|ZT|%MACROPATH%/a.bmp|%EXEPATH%/prog.exe|Tip eins", "--",
            "Zwei|N|%EXEPATH%/b.bmp|VBA:%MACROPATH%/m.swp@Mod@Main|Tip zwei"}
        Dim file = Path.Combine(Dir, name)
        IO.File.WriteAllLines(file, lines, Text.Encoding.GetEncoding("iso8859-1"))
        Return file
    End Function
End Class

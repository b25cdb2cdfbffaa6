<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditMask
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditMask))
        Me.lblMenueline = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.gbMacro = New System.Windows.Forms.GroupBox()
        Me.tbSub = New System.Windows.Forms.TextBox()
        Me.tbModul = New System.Windows.Forms.TextBox()
        Me.tbMenueText = New System.Windows.Forms.TextBox()
        Me.tbIconFile = New System.Windows.Forms.TextBox()
        Me.btnOpenIcon = New System.Windows.Forms.Button()
        Me.tbExecFile = New System.Windows.Forms.TextBox()
        Me.btnOpenExec = New System.Windows.Forms.Button()
        Me.tbTooltipp = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tbKontext = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbT = New System.Windows.Forms.CheckBox()
        Me.cbB = New System.Windows.Forms.CheckBox()
        Me.cbZ = New System.Windows.Forms.CheckBox()
        Me.cbN = New System.Windows.Forms.CheckBox()
        Me.pbIcon = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_EXIT = New System.Windows.Forms.ToolStripButton()
        Me.TSB_OK = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BtnSeparator = New System.Windows.Forms.Button()
        Me.gbMacro.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMenueline
        '
        Me.lblMenueline.AutoSize = True
        Me.lblMenueline.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenueline.Location = New System.Drawing.Point(12, 9)
        Me.lblMenueline.Name = "lblMenueline"
        Me.lblMenueline.Size = New System.Drawing.Size(114, 20)
        Me.lblMenueline.TabIndex = 0
        Me.lblMenueline.Text = "Menüeintrag:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Menü-Text:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(71, 247)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Icon (BMP-Datei, 16x16):"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(74, 303)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Auszuführende Datei:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(26, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Modul:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(26, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 16)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Sub:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 469)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 16)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Tooltipp:"
        '
        'gbMacro
        '
        Me.gbMacro.Controls.Add(Me.tbSub)
        Me.gbMacro.Controls.Add(Me.tbModul)
        Me.gbMacro.Controls.Add(Me.Label6)
        Me.gbMacro.Controls.Add(Me.Label5)
        Me.gbMacro.Enabled = False
        Me.gbMacro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbMacro.Location = New System.Drawing.Point(7, 361)
        Me.gbMacro.Name = "gbMacro"
        Me.gbMacro.Size = New System.Drawing.Size(530, 85)
        Me.gbMacro.TabIndex = 6
        Me.gbMacro.TabStop = False
        Me.gbMacro.Text = "bei Makro:"
        '
        'tbSub
        '
        Me.tbSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSub.Location = New System.Drawing.Point(100, 52)
        Me.tbSub.Name = "tbSub"
        Me.tbSub.Size = New System.Drawing.Size(411, 22)
        Me.tbSub.TabIndex = 2
        Me.tbSub.Text = "<Sub>"
        '
        'tbModul
        '
        Me.tbModul.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbModul.Location = New System.Drawing.Point(100, 25)
        Me.tbModul.Name = "tbModul"
        Me.tbModul.Size = New System.Drawing.Size(411, 22)
        Me.tbModul.TabIndex = 1
        Me.tbModul.Text = "<Modul>"
        '
        'tbMenueText
        '
        Me.tbMenueText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMenueText.Location = New System.Drawing.Point(159, 39)
        Me.tbMenueText.Name = "tbMenueText"
        Me.tbMenueText.Size = New System.Drawing.Size(373, 22)
        Me.tbMenueText.TabIndex = 1
        Me.tbMenueText.Text = "<Menuetext>"
        '
        'tbIconFile
        '
        Me.tbIconFile.AllowDrop = True
        Me.tbIconFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbIconFile.Location = New System.Drawing.Point(74, 275)
        Me.tbIconFile.Name = "tbIconFile"
        Me.tbIconFile.Size = New System.Drawing.Size(463, 22)
        Me.tbIconFile.TabIndex = 2
        Me.tbIconFile.Text = "<icon>"
        '
        'btnOpenIcon
        '
        Me.btnOpenIcon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenIcon.Image = My.Resources.Resources.SYLERIX_OpenFile_48
        Me.btnOpenIcon.Location = New System.Drawing.Point(10, 244)
        Me.btnOpenIcon.Name = "btnOpenIcon"
        Me.btnOpenIcon.Size = New System.Drawing.Size(58, 53)
        Me.btnOpenIcon.TabIndex = 3
        Me.btnOpenIcon.Text = "..."
        Me.btnOpenIcon.UseVisualStyleBackColor = True
        '
        'tbExecFile
        '
        Me.tbExecFile.AllowDrop = True
        Me.tbExecFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbExecFile.Location = New System.Drawing.Point(74, 333)
        Me.tbExecFile.Name = "tbExecFile"
        Me.tbExecFile.Size = New System.Drawing.Size(463, 22)
        Me.tbExecFile.TabIndex = 4
        Me.tbExecFile.Text = "<auszuführende datei>"
        '
        'btnOpenExec
        '
        Me.btnOpenExec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenExec.Image = My.Resources.Resources.SYLERIX_OpenFile_48
        Me.btnOpenExec.Location = New System.Drawing.Point(10, 303)
        Me.btnOpenExec.Name = "btnOpenExec"
        Me.btnOpenExec.Size = New System.Drawing.Size(58, 53)
        Me.btnOpenExec.TabIndex = 5
        Me.btnOpenExec.Text = "..."
        Me.btnOpenExec.UseVisualStyleBackColor = True
        '
        'tbTooltipp
        '
        Me.tbTooltipp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTooltipp.Location = New System.Drawing.Point(107, 469)
        Me.tbTooltipp.Multiline = True
        Me.tbTooltipp.Name = "tbTooltipp"
        Me.tbTooltipp.Size = New System.Drawing.Size(411, 109)
        Me.tbTooltipp.TabIndex = 7
        Me.tbTooltipp.Text = "<Tooltipp>"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tbKontext)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cbT)
        Me.GroupBox2.Controls.Add(Me.cbB)
        Me.GroupBox2.Controls.Add(Me.cbZ)
        Me.GroupBox2.Controls.Add(Me.cbN)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 87)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(425, 155)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Kontext:"
        '
        'tbKontext
        '
        Me.tbKontext.Enabled = False
        Me.tbKontext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbKontext.Location = New System.Drawing.Point(152, 26)
        Me.tbKontext.Name = "tbKontext"
        Me.tbKontext.Size = New System.Drawing.Size(66, 22)
        Me.tbKontext.TabIndex = 5
        Me.tbKontext.Text = "<Kontext>"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Menü-Eintrag:"
        '
        'cbT
        '
        Me.cbT.AutoSize = True
        Me.cbT.Location = New System.Drawing.Point(152, 128)
        Me.cbT.Name = "cbT"
        Me.cbT.Size = New System.Drawing.Size(103, 20)
        Me.cbT.TabIndex = 3
        Me.cbT.Text = "Teil geladen"
        Me.cbT.UseVisualStyleBackColor = True
        '
        'cbB
        '
        Me.cbB.AutoSize = True
        Me.cbB.Location = New System.Drawing.Point(152, 102)
        Me.cbB.Name = "cbB"
        Me.cbB.Size = New System.Drawing.Size(147, 20)
        Me.cbB.TabIndex = 2
        Me.cbB.Text = "Baugruppe geladen"
        Me.cbB.UseVisualStyleBackColor = True
        '
        'cbZ
        '
        Me.cbZ.AutoSize = True
        Me.cbZ.Location = New System.Drawing.Point(152, 76)
        Me.cbZ.Name = "cbZ"
        Me.cbZ.Size = New System.Drawing.Size(142, 20)
        Me.cbZ.TabIndex = 1
        Me.cbZ.Text = "Zeichnung geladen"
        Me.cbZ.UseVisualStyleBackColor = True
        '
        'cbN
        '
        Me.cbN.AutoSize = True
        Me.cbN.Location = New System.Drawing.Point(152, 50)
        Me.cbN.Name = "cbN"
        Me.cbN.Size = New System.Drawing.Size(117, 20)
        Me.cbN.TabIndex = 0
        Me.cbN.Text = "Nichts geladen"
        Me.cbN.UseVisualStyleBackColor = True
        '
        'pbIcon
        '
        Me.pbIcon.Image = My.Resources.Resources.SYLERIX_Cancel_48
        Me.pbIcon.InitialImage = Nothing
        Me.pbIcon.Location = New System.Drawing.Point(229, 247)
        Me.pbIcon.Name = "pbIcon"
        Me.pbIcon.Size = New System.Drawing.Size(16, 16)
        Me.pbIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbIcon.TabIndex = 11
        Me.pbIcon.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.DarkGray
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.TSB_EXIT, Me.TSB_OK})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 600)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(570, 69)
        Me.ToolStrip1.TabIndex = 29
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 69)
        '
        'TSB_EXIT
        '
        Me.TSB_EXIT.Image = My.Resources.Resources.SYLERIX_Cancel_48
        Me.TSB_EXIT.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_EXIT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EXIT.Name = "TSB_EXIT"
        Me.TSB_EXIT.Size = New System.Drawing.Size(52, 66)
        Me.TSB_EXIT.Text = "Cancel"
        Me.TSB_EXIT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSB_OK
        '
        Me.TSB_OK.Image = My.Resources.Resources.SYLERIX_OK_48
        Me.TSB_OK.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_OK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OK.Name = "TSB_OK"
        Me.TSB_OK.Size = New System.Drawing.Size(52, 66)
        Me.TSB_OK.Text = "Ok"
        Me.TSB_OK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Red
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 669)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(570, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.Stretch = False
        Me.StatusStrip1.TabIndex = 30
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSStatusLabel
        '
        Me.TSStatusLabel.Name = "TSStatusLabel"
        Me.TSStatusLabel.Size = New System.Drawing.Size(121, 17)
        Me.TSStatusLabel.Text = "ToolStripStatusLabel1"
        '
        'BtnSeparator
        '
        Me.BtnSeparator.Location = New System.Drawing.Point(159, 61)
        Me.BtnSeparator.Name = "BtnSeparator"
        Me.BtnSeparator.Size = New System.Drawing.Size(75, 23)
        Me.BtnSeparator.TabIndex = 31
        Me.BtnSeparator.Text = "Separator"
        Me.BtnSeparator.UseVisualStyleBackColor = True
        '
        'EditMask
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(570, 691)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnSeparator)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.pbIcon)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.tbTooltipp)
        Me.Controls.Add(Me.btnOpenExec)
        Me.Controls.Add(Me.tbExecFile)
        Me.Controls.Add(Me.btnOpenIcon)
        Me.Controls.Add(Me.tbIconFile)
        Me.Controls.Add(Me.tbMenueText)
        Me.Controls.Add(Me.gbMacro)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblMenueline)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditMask"
        Me.Text = "SYLERIX-Menue-Editor: Eingabe"
        Me.gbMacro.ResumeLayout(False)
        Me.gbMacro.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMenueline As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents gbMacro As System.Windows.Forms.GroupBox
    Friend WithEvents tbSub As System.Windows.Forms.TextBox
    Friend WithEvents tbModul As System.Windows.Forms.TextBox
    Friend WithEvents tbMenueText As System.Windows.Forms.TextBox
    Friend WithEvents tbIconFile As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenIcon As System.Windows.Forms.Button
    Friend WithEvents tbExecFile As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenExec As System.Windows.Forms.Button
    Friend WithEvents tbTooltipp As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbT As System.Windows.Forms.CheckBox
    Friend WithEvents cbB As System.Windows.Forms.CheckBox
    Friend WithEvents cbZ As System.Windows.Forms.CheckBox
    Friend WithEvents cbN As System.Windows.Forms.CheckBox
    Friend WithEvents tbKontext As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pbIcon As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_EXIT As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_OK As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BtnSeparator As System.Windows.Forms.Button
End Class

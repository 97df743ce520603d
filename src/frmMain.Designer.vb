Imports System

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCharNum As System.Windows.Forms.TextBox
    Friend WithEvents chkLetters As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents chkSymbols As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnHex As System.Windows.Forms.Button
    Friend WithEvents btnPass As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtOutput As System.Windows.Forms.TextBox
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents chkNoStyle As System.Windows.Forms.RadioButton
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents chkContinuous As System.Windows.Forms.RadioButton
    Friend WithEvents chkStatic As System.Windows.Forms.RadioButton
    Friend WithEvents chkAny As System.Windows.Forms.RadioButton
    Friend WithEvents lcBar As System.Windows.Forms.TrackBar
    Friend WithEvents ncBar As System.Windows.Forms.TrackBar
    Friend WithEvents scBar As System.Windows.Forms.TrackBar
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Cd As System.Windows.Forms.ColorDialog
    Friend WithEvents Fd As System.Windows.Forms.FontDialog
    Friend WithEvents ofd2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Alignment As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnWTF As System.Windows.Forms.Button
    Friend WithEvents btnAd As System.Windows.Forms.Button
    Friend WithEvents chkLow As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chkUp As System.Windows.Forms.RadioButton
    Friend WithEvents grpSettings As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkHTML As System.Windows.Forms.RadioButton
    Friend WithEvents chkTags As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSample As System.Windows.Forms.Label
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents btnBGColor As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpSettings = New System.Windows.Forms.GroupBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.chkNoStyle = New System.Windows.Forms.RadioButton
        Me.Alignment = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnBGColor = New System.Windows.Forms.Button
        Me.btnFont = New System.Windows.Forms.Button
        Me.txtSample = New System.Windows.Forms.Label
        Me.btnApply = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.chkHTML = New System.Windows.Forms.RadioButton
        Me.chkTags = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.scBar = New System.Windows.Forms.TrackBar
        Me.Label5 = New System.Windows.Forms.Label
        Me.ncBar = New System.Windows.Forms.TrackBar
        Me.Label4 = New System.Windows.Forms.Label
        Me.lcBar = New System.Windows.Forms.TrackBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkSymbols = New System.Windows.Forms.CheckBox
        Me.chkNumbers = New System.Windows.Forms.CheckBox
        Me.chkLetters = New System.Windows.Forms.CheckBox
        Me.txtCharNum = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnAd = New System.Windows.Forms.Button
        Me.chkContinuous = New System.Windows.Forms.RadioButton
        Me.chkStatic = New System.Windows.Forms.RadioButton
        Me.chkLow = New System.Windows.Forms.RadioButton
        Me.chkUp = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnWTF = New System.Windows.Forms.Button
        Me.btnPass = New System.Windows.Forms.Button
        Me.btnHex = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkAny = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtOutput = New System.Windows.Forms.TextBox
        Me.btnCreate = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnLoad = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.ofd2 = New System.Windows.Forms.OpenFileDialog
        Me.Fd = New System.Windows.Forms.FontDialog
        Me.Cd = New System.Windows.Forms.ColorDialog
        Me.grpSettings.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.scBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ncBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(8, -8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(496, 56)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ultra Randomizer"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'grpSettings
        '
        Me.grpSettings.Controls.Add(Me.GroupBox6)
        Me.grpSettings.Controls.Add(Me.Label9)
        Me.grpSettings.Controls.Add(Me.Label8)
        Me.grpSettings.Controls.Add(Me.Label7)
        Me.grpSettings.Controls.Add(Me.Label6)
        Me.grpSettings.Controls.Add(Me.scBar)
        Me.grpSettings.Controls.Add(Me.Label5)
        Me.grpSettings.Controls.Add(Me.ncBar)
        Me.grpSettings.Controls.Add(Me.Label4)
        Me.grpSettings.Controls.Add(Me.lcBar)
        Me.grpSettings.Controls.Add(Me.Label3)
        Me.grpSettings.Controls.Add(Me.chkSymbols)
        Me.grpSettings.Controls.Add(Me.chkNumbers)
        Me.grpSettings.Controls.Add(Me.chkLetters)
        Me.grpSettings.Controls.Add(Me.txtCharNum)
        Me.grpSettings.Controls.Add(Me.Label2)
        Me.grpSettings.Controls.Add(Me.btnAd)
        Me.grpSettings.Controls.Add(Me.chkContinuous)
        Me.grpSettings.Controls.Add(Me.chkStatic)
        Me.grpSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSettings.Location = New System.Drawing.Point(8, 56)
        Me.grpSettings.Name = "grpSettings"
        Me.grpSettings.Size = New System.Drawing.Size(240, 128)
        Me.grpSettings.TabIndex = 1
        Me.grpSettings.TabStop = False
        Me.grpSettings.Text = "Settings"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkNoStyle)
        Me.GroupBox6.Controls.Add(Me.Alignment)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.btnBGColor)
        Me.GroupBox6.Controls.Add(Me.btnFont)
        Me.GroupBox6.Controls.Add(Me.txtSample)
        Me.GroupBox6.Controls.Add(Me.btnApply)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.chkHTML)
        Me.GroupBox6.Controls.Add(Me.chkTags)
        Me.GroupBox6.Location = New System.Drawing.Point(248, 44)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(216, 212)
        Me.GroupBox6.TabIndex = 19
        Me.GroupBox6.TabStop = False
        '
        'chkNoStyle
        '
        Me.chkNoStyle.Checked = True
        Me.chkNoStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoStyle.Location = New System.Drawing.Point(96, 96)
        Me.chkNoStyle.Name = "chkNoStyle"
        Me.chkNoStyle.Size = New System.Drawing.Size(116, 24)
        Me.chkNoStyle.TabIndex = 29
        Me.chkNoStyle.TabStop = True
        Me.chkNoStyle.Text = "Do not save style"
        '
        'Alignment
        '
        Me.Alignment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alignment.Items.AddRange(New Object() {"Left", "Right", "Center"})
        Me.Alignment.Location = New System.Drawing.Point(88, 48)
        Me.Alignment.Name = "Alignment"
        Me.Alignment.Size = New System.Drawing.Size(112, 21)
        Me.Alignment.TabIndex = 28
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 21)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Text Alignment"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBGColor
        '
        Me.btnBGColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBGColor.Location = New System.Drawing.Point(88, 16)
        Me.btnBGColor.Name = "btnBGColor"
        Me.btnBGColor.Size = New System.Drawing.Size(120, 23)
        Me.btnBGColor.TabIndex = 26
        Me.btnBGColor.Text = "Background Color"
        '
        'btnFont
        '
        Me.btnFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFont.Location = New System.Drawing.Point(8, 16)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.TabIndex = 25
        Me.btnFont.Text = "Font"
        '
        'txtSample
        '
        Me.txtSample.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtSample.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSample.Location = New System.Drawing.Point(8, 152)
        Me.txtSample.Name = "txtSample"
        Me.txtSample.Size = New System.Drawing.Size(112, 56)
        Me.txtSample.TabIndex = 24
        Me.txtSample.Text = "Sample Text"
        Me.txtSample.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnApply
        '
        Me.btnApply.Enabled = False
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(128, 184)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(80, 23)
        Me.btnApply.TabIndex = 23
        Me.btnApply.Text = "Apply Style"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(136, 16)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Save Stylized Output As:"
        '
        'chkHTML
        '
        Me.chkHTML.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHTML.Location = New System.Drawing.Point(8, 96)
        Me.chkHTML.Name = "chkHTML"
        Me.chkHTML.Size = New System.Drawing.Size(80, 24)
        Me.chkHTML.TabIndex = 20
        Me.chkHTML.Text = "HTML File"
        '
        'chkTags
        '
        Me.chkTags.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTags.Location = New System.Drawing.Point(8, 120)
        Me.chkTags.Name = "chkTags"
        Me.chkTags.Size = New System.Drawing.Size(136, 24)
        Me.chkTags.TabIndex = 21
        Me.chkTags.Text = "Text With HTML Tags"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(248, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 24)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Stylize:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 192)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 32)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Numbers:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(200, 144)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 16)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "High"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(56, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Low"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'scBar
        '
        Me.scBar.AutoSize = False
        Me.scBar.LargeChange = 2
        Me.scBar.Location = New System.Drawing.Point(56, 224)
        Me.scBar.Maximum = 100
        Me.scBar.Minimum = 72
        Me.scBar.Name = "scBar"
        Me.scBar.Size = New System.Drawing.Size(176, 32)
        Me.scBar.TabIndex = 14
        Me.scBar.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.scBar.Value = 72
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 224)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 32)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Symbols:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ncBar
        '
        Me.ncBar.AutoSize = False
        Me.ncBar.LargeChange = 2
        Me.ncBar.Location = New System.Drawing.Point(56, 192)
        Me.ncBar.Maximum = 70
        Me.ncBar.Minimum = 42
        Me.ncBar.Name = "ncBar"
        Me.ncBar.Size = New System.Drawing.Size(176, 32)
        Me.ncBar.TabIndex = 12
        Me.ncBar.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ncBar.Value = 42
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 32)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Letters:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lcBar
        '
        Me.lcBar.AutoSize = False
        Me.lcBar.Location = New System.Drawing.Point(56, 160)
        Me.lcBar.Maximum = 40
        Me.lcBar.Minimum = 12
        Me.lcBar.Name = "lcBar"
        Me.lcBar.Size = New System.Drawing.Size(176, 32)
        Me.lcBar.TabIndex = 10
        Me.lcBar.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.lcBar.Value = 12
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 23)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Chance for:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSymbols
        '
        Me.chkSymbols.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSymbols.Location = New System.Drawing.Point(8, 96)
        Me.chkSymbols.Name = "chkSymbols"
        Me.chkSymbols.Size = New System.Drawing.Size(112, 24)
        Me.chkSymbols.TabIndex = 4
        Me.chkSymbols.Text = "Include Symbols"
        '
        'chkNumbers
        '
        Me.chkNumbers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNumbers.Location = New System.Drawing.Point(8, 72)
        Me.chkNumbers.Name = "chkNumbers"
        Me.chkNumbers.Size = New System.Drawing.Size(112, 24)
        Me.chkNumbers.TabIndex = 3
        Me.chkNumbers.Text = "Include Numbers"
        '
        'chkLetters
        '
        Me.chkLetters.Checked = True
        Me.chkLetters.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLetters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLetters.Location = New System.Drawing.Point(8, 48)
        Me.chkLetters.Name = "chkLetters"
        Me.chkLetters.Size = New System.Drawing.Size(112, 24)
        Me.chkLetters.TabIndex = 2
        Me.chkLetters.Text = "Include Letters"
        '
        'txtCharNum
        '
        Me.txtCharNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCharNum.Location = New System.Drawing.Point(120, 16)
        Me.txtCharNum.Name = "txtCharNum"
        Me.txtCharNum.Size = New System.Drawing.Size(112, 20)
        Me.txtCharNum.TabIndex = 1
        Me.txtCharNum.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Number of Characters:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAd
        '
        Me.btnAd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAd.Location = New System.Drawing.Point(120, 96)
        Me.btnAd.Name = "btnAd"
        Me.btnAd.Size = New System.Drawing.Size(112, 24)
        Me.btnAd.TabIndex = 8
        Me.btnAd.Text = "Advanced Settings"
        '
        'chkContinuous
        '
        Me.chkContinuous.Checked = True
        Me.chkContinuous.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkContinuous.Location = New System.Drawing.Point(128, 48)
        Me.chkContinuous.Name = "chkContinuous"
        Me.chkContinuous.TabIndex = 2
        Me.chkContinuous.TabStop = True
        Me.chkContinuous.Text = "Stack Output"
        '
        'chkStatic
        '
        Me.chkStatic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStatic.Location = New System.Drawing.Point(128, 72)
        Me.chkStatic.Name = "chkStatic"
        Me.chkStatic.TabIndex = 1
        Me.chkStatic.Text = "Replace Output"
        '
        'chkLow
        '
        Me.chkLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLow.Location = New System.Drawing.Point(88, 24)
        Me.chkLow.Name = "chkLow"
        Me.chkLow.Size = New System.Drawing.Size(80, 24)
        Me.chkLow.TabIndex = 7
        Me.chkLow.Text = "Lowercase"
        '
        'chkUp
        '
        Me.chkUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUp.Location = New System.Drawing.Point(8, 24)
        Me.chkUp.Name = "chkUp"
        Me.chkUp.Size = New System.Drawing.Size(80, 24)
        Me.chkUp.TabIndex = 6
        Me.chkUp.Text = "Uppercase"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnWTF)
        Me.GroupBox2.Controls.Add(Me.btnPass)
        Me.GroupBox2.Controls.Add(Me.btnHex)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(256, 56)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(248, 64)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Presets"
        '
        'btnWTF
        '
        Me.btnWTF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWTF.Location = New System.Drawing.Point(167, 24)
        Me.btnWTF.Name = "btnWTF"
        Me.btnWTF.TabIndex = 3
        Me.btnWTF.Text = "WTF?!"
        '
        'btnPass
        '
        Me.btnPass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPass.Location = New System.Drawing.Point(87, 24)
        Me.btnPass.Name = "btnPass"
        Me.btnPass.TabIndex = 1
        Me.btnPass.Text = "Password"
        '
        'btnHex
        '
        Me.btnHex.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHex.Location = New System.Drawing.Point(7, 24)
        Me.btnHex.Name = "btnHex"
        Me.btnHex.TabIndex = 0
        Me.btnHex.Text = "Hex Code"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkLow)
        Me.GroupBox3.Controls.Add(Me.chkAny)
        Me.GroupBox3.Controls.Add(Me.chkUp)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(256, 120)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(248, 64)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Options"
        '
        'chkAny
        '
        Me.chkAny.Checked = True
        Me.chkAny.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAny.Location = New System.Drawing.Point(168, 24)
        Me.chkAny.Name = "chkAny"
        Me.chkAny.Size = New System.Drawing.Size(72, 24)
        Me.chkAny.TabIndex = 8
        Me.chkAny.TabStop = True
        Me.chkAny.Text = "Anycase"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtOutput)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 192)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(352, 192)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Output"
        '
        'txtOutput
        '
        Me.txtOutput.AcceptsReturn = True
        Me.txtOutput.AcceptsTab = True
        Me.txtOutput.AutoSize = False
        Me.txtOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutput.Location = New System.Drawing.Point(8, 16)
        Me.txtOutput.MaxLength = 9000000
        Me.txtOutput.Multiline = True
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtOutput.Size = New System.Drawing.Size(336, 168)
        Me.txtOutput.TabIndex = 0
        Me.txtOutput.Text = ""
        '
        'btnCreate
        '
        Me.btnCreate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreate.Location = New System.Drawing.Point(8, 25)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(120, 23)
        Me.btnCreate.TabIndex = 9
        Me.btnCreate.Text = "Create Output"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.btnClose)
        Me.GroupBox5.Controls.Add(Me.btnExport)
        Me.GroupBox5.Controls.Add(Me.btnLoad)
        Me.GroupBox5.Controls.Add(Me.btnSave)
        Me.GroupBox5.Controls.Add(Me.btnClear)
        Me.GroupBox5.Controls.Add(Me.btnCreate)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(368, 192)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(136, 192)
        Me.GroupBox5.TabIndex = 10
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Actions"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(16, 152)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 2)
        Me.Label11.TabIndex = 16
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(8, 160)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(120, 23)
        Me.btnClose.TabIndex = 15
        Me.btnClose.Text = "Close"
        '
        'btnExport
        '
        Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Location = New System.Drawing.Point(8, 121)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(120, 23)
        Me.btnExport.TabIndex = 14
        Me.btnExport.Text = "Append Output"
        '
        'btnLoad
        '
        Me.btnLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoad.Location = New System.Drawing.Point(8, 97)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(120, 23)
        Me.btnLoad.TabIndex = 12
        Me.btnLoad.Text = "Import Text"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(8, 73)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(120, 23)
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "Save Output"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(8, 49)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(120, 23)
        Me.btnClear.TabIndex = 10
        Me.btnClear.Text = "Clear Output"
        '
        'ofd
        '
        Me.ofd.Filter = "Text Files|*.txt"
        Me.ofd.Title = "Import Text"
        '
        'ofd2
        '
        Me.ofd2.Filter = "Text Files|*.txt"
        Me.ofd2.Title = "Export Output"
        '
        'Fd
        '
        Me.Fd.AllowScriptChange = False
        Me.Fd.FontMustExist = True
        Me.Fd.ShowColor = True
        '
        'Cd
        '
        Me.Cd.AnyColor = True
        '
        'frmMain
        '
        Me.AcceptButton = Me.btnCreate
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(512, 390)
        Me.Controls.Add(Me.grpSettings)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "Randomizer"
        Me.grpSettings.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.scBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ncBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

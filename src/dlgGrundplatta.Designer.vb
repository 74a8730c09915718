<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgGrundplatta
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents OKButton As System.Windows.Forms.Button
	Friend WithEvents btnBacka As System.Windows.Forms.Button
	Private ToolTipText As System.Windows.Forms.ToolTip = New System.Windows.Forms.ToolTip()
    Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAnalys As System.Windows.Forms.CheckBox
    Friend WithEvents chkSkiva As System.Windows.Forms.CheckBox
    Friend WithEvents chkLangStrackt As System.Windows.Forms.CheckBox
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents edtLx As System.Windows.Forms.TextBox
    Friend WithEvents edtLy As System.Windows.Forms.TextBox
    Friend WithEvents edtLxLyKvot As System.Windows.Forms.TextBox
    Friend WithEvents edtHplatta As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents edtBx As System.Windows.Forms.TextBox
    Friend WithEvents edtBy As System.Windows.Forms.TextBox
    Friend WithEvents edtHplint As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
	Friend WithEvents edtwkmax As System.Windows.Forms.TextBox
	Friend WithEvents edtBeta As System.Windows.Forms.TextBox
    Friend WithEvents edtZetaUk As System.Windows.Forms.TextBox
    Friend WithEvents edtFIeff As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents edtfd As System.Windows.Forms.TextBox
    Friend WithEvents edtYmark As System.Windows.Forms.TextBox
    Friend WithEvents edtHmark As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgGrundplatta))
		Me.OKButton = New System.Windows.Forms.Button()
		Me.btnBacka = New System.Windows.Forms.Button()
		Me.Frame5 = New System.Windows.Forms.GroupBox()
		Me.chkAnalys = New System.Windows.Forms.CheckBox()
		Me.chkSkiva = New System.Windows.Forms.CheckBox()
		Me.chkLangStrackt = New System.Windows.Forms.CheckBox()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.edtLx = New System.Windows.Forms.TextBox()
		Me.edtLy = New System.Windows.Forms.TextBox()
		Me.edtLxLyKvot = New System.Windows.Forms.TextBox()
		Me.edtHplatta = New System.Windows.Forms.TextBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label18 = New System.Windows.Forms.Label()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.Label20 = New System.Windows.Forms.Label()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.edtBx = New System.Windows.Forms.TextBox()
		Me.edtBy = New System.Windows.Forms.TextBox()
		Me.edtHplint = New System.Windows.Forms.TextBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.Label16 = New System.Windows.Forms.Label()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.Frame4 = New System.Windows.Forms.GroupBox()
		Me.edtwkmax = New System.Windows.Forms.TextBox()
		Me.edtBeta = New System.Windows.Forms.TextBox()
		Me.edtZetaUk = New System.Windows.Forms.TextBox()
		Me.edtFIeff = New System.Windows.Forms.TextBox()
		Me.Label24 = New System.Windows.Forms.Label()
		Me.Label23 = New System.Windows.Forms.Label()
		Me.Label22 = New System.Windows.Forms.Label()
		Me.Label21 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Frame3 = New System.Windows.Forms.GroupBox()
		Me.edtfd = New System.Windows.Forms.TextBox()
		Me.edtYmark = New System.Windows.Forms.TextBox()
		Me.edtHmark = New System.Windows.Forms.TextBox()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Frame5.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.SuspendLayout()
		'
		'OKButton
		'
		Me.OKButton.BackColor = System.Drawing.SystemColors.Control
		Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OKButton.Location = New System.Drawing.Point(306, 314)
		Me.OKButton.Name = "OKButton"
		Me.OKButton.Size = New System.Drawing.Size(84, 24)
		Me.OKButton.TabIndex = 0
		Me.OKButton.Text = "&Nästa >"
		Me.OKButton.UseVisualStyleBackColor = True
		'
		'btnBacka
		'
		Me.btnBacka.BackColor = System.Drawing.SystemColors.Control
		Me.btnBacka.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnBacka.Location = New System.Drawing.Point(216, 314)
		Me.btnBacka.Name = "btnBacka"
		Me.btnBacka.Size = New System.Drawing.Size(84, 24)
		Me.btnBacka.TabIndex = 19
		Me.btnBacka.Text = "< &Föregående"
		Me.btnBacka.UseVisualStyleBackColor = True
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.chkAnalys)
		Me.Frame5.Controls.Add(Me.chkSkiva)
		Me.Frame5.Controls.Add(Me.chkLangStrackt)
		Me.Frame5.Controls.Add(Me.Frame1)
		Me.Frame5.Controls.Add(Me.Frame2)
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(12, 12)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Size = New System.Drawing.Size(381, 155)
		Me.Frame5.TabIndex = 1
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Geometri"
		'
		'chkAnalys
		'
		Me.chkAnalys.AutoSize = True
		Me.chkAnalys.BackColor = System.Drawing.SystemColors.Control
		Me.chkAnalys.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAnalys.Location = New System.Drawing.Point(6, 72)
		Me.chkAnalys.Name = "chkAnalys"
		Me.chkAnalys.Size = New System.Drawing.Size(57, 17)
		Me.chkAnalys.TabIndex = 4
		Me.chkAnalys.Text = "Analys"
		Me.chkAnalys.UseVisualStyleBackColor = True
		'
		'chkSkiva
		'
		Me.chkSkiva.AutoSize = True
		Me.chkSkiva.BackColor = System.Drawing.SystemColors.Control
		Me.chkSkiva.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSkiva.Location = New System.Drawing.Point(6, 49)
		Me.chkSkiva.Name = "chkSkiva"
		Me.chkSkiva.Size = New System.Drawing.Size(80, 17)
		Me.chkSkiva.TabIndex = 3
		Me.chkSkiva.Text = "Skivverkan"
		Me.chkSkiva.UseVisualStyleBackColor = True
		'
		'chkLangStrackt
		'
		Me.chkLangStrackt.AutoSize = True
		Me.chkLangStrackt.BackColor = System.Drawing.SystemColors.Control
		Me.chkLangStrackt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkLangStrackt.Location = New System.Drawing.Point(6, 26)
		Me.chkLangStrackt.Name = "chkLangStrackt"
		Me.chkLangStrackt.Size = New System.Drawing.Size(82, 17)
		Me.chkLangStrackt.TabIndex = 2
		Me.chkLangStrackt.Text = "Långsträckt"
		Me.chkLangStrackt.UseVisualStyleBackColor = True
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.edtLx)
		Me.Frame1.Controls.Add(Me.edtLy)
		Me.Frame1.Controls.Add(Me.edtLxLyKvot)
		Me.Frame1.Controls.Add(Me.edtHplatta)
		Me.Frame1.Controls.Add(Me.Label4)
		Me.Frame1.Controls.Add(Me.Label5)
		Me.Frame1.Controls.Add(Me.Label6)
		Me.Frame1.Controls.Add(Me.Label9)
		Me.Frame1.Controls.Add(Me.Label18)
		Me.Frame1.Controls.Add(Me.Label19)
		Me.Frame1.Controls.Add(Me.Label20)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(94, 19)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(130, 130)
		Me.Frame1.TabIndex = 5
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Platta"
		'
		'edtLx
		'
		Me.edtLx.BackColor = System.Drawing.SystemColors.Window
		Me.edtLx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtLx.Location = New System.Drawing.Point(42, 19)
		Me.edtLx.Name = "edtLx"
		Me.edtLx.Size = New System.Drawing.Size(41, 20)
		Me.edtLx.TabIndex = 5
		Me.edtLx.Text = "Text1"
		Me.edtLx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edtLy
		'
		Me.edtLy.BackColor = System.Drawing.SystemColors.Window
		Me.edtLy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtLy.Location = New System.Drawing.Point(42, 45)
		Me.edtLy.Name = "edtLy"
		Me.edtLy.Size = New System.Drawing.Size(41, 20)
		Me.edtLy.TabIndex = 6
		Me.edtLy.Text = "Text2"
		Me.edtLy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edtLxLyKvot
		'
		Me.edtLxLyKvot.BackColor = System.Drawing.SystemColors.Window
		Me.edtLxLyKvot.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtLxLyKvot.Location = New System.Drawing.Point(42, 97)
		Me.edtLxLyKvot.Name = "edtLxLyKvot"
		Me.edtLxLyKvot.Size = New System.Drawing.Size(41, 20)
		Me.edtLxLyKvot.TabIndex = 8
		Me.edtLxLyKvot.Text = "Text3"
		Me.edtLxLyKvot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edtHplatta
		'
		Me.edtHplatta.BackColor = System.Drawing.SystemColors.Window
		Me.edtHplatta.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtHplatta.Location = New System.Drawing.Point(42, 71)
		Me.edtHplatta.Name = "edtHplatta"
		Me.edtHplatta.Size = New System.Drawing.Size(41, 20)
		Me.edtHplatta.TabIndex = 7
		Me.edtHplatta.Text = "Text6"
		Me.edtHplatta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 22)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(12, 13)
		Me.Label4.TabIndex = 47
		Me.Label4.Text = "x"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(8, 49)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(12, 13)
		Me.Label5.TabIndex = 46
		Me.Label5.Text = "y"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(8, 100)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(22, 13)
		Me.Label6.TabIndex = 45
		Me.Label6.Text = "x/y"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(8, 74)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(13, 13)
		Me.Label9.TabIndex = 44
		Me.Label9.Text = "h"
		'
		'Label18
		'
		Me.Label18.AutoSize = True
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(88, 22)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(15, 13)
		Me.Label18.TabIndex = 43
		Me.Label18.Text = "m"
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(88, 49)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(15, 13)
		Me.Label19.TabIndex = 42
		Me.Label19.Text = "m"
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(88, 74)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(15, 13)
		Me.Label20.TabIndex = 41
		Me.Label20.Text = "m"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.edtBx)
		Me.Frame2.Controls.Add(Me.edtBy)
		Me.Frame2.Controls.Add(Me.edtHplint)
		Me.Frame2.Controls.Add(Me.Label7)
		Me.Frame2.Controls.Add(Me.Label8)
		Me.Frame2.Controls.Add(Me.Label1)
		Me.Frame2.Controls.Add(Me.Label15)
		Me.Frame2.Controls.Add(Me.Label16)
		Me.Frame2.Controls.Add(Me.Label17)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(230, 19)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Size = New System.Drawing.Size(139, 130)
		Me.Frame2.TabIndex = 9
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Pelare"
		'
		'edtBx
		'
		Me.edtBx.BackColor = System.Drawing.SystemColors.Window
		Me.edtBx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtBx.Location = New System.Drawing.Point(43, 19)
		Me.edtBx.Name = "edtBx"
		Me.edtBx.Size = New System.Drawing.Size(41, 20)
		Me.edtBx.TabIndex = 9
		Me.edtBx.Text = "Text4"
		Me.edtBx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edtBy
		'
		Me.edtBy.BackColor = System.Drawing.SystemColors.Window
		Me.edtBy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtBy.Location = New System.Drawing.Point(43, 45)
		Me.edtBy.Name = "edtBy"
		Me.edtBy.Size = New System.Drawing.Size(41, 20)
		Me.edtBy.TabIndex = 10
		Me.edtBy.Text = "Text5"
		Me.edtBy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edtHplint
		'
		Me.edtHplint.BackColor = System.Drawing.SystemColors.Window
		Me.edtHplint.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtHplint.Location = New System.Drawing.Point(43, 71)
		Me.edtHplint.Name = "edtHplint"
		Me.edtHplint.Size = New System.Drawing.Size(41, 20)
		Me.edtHplint.TabIndex = 11
		Me.edtHplint.Text = "Text7"
		Me.edtHplint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(9, 22)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(12, 13)
		Me.Label7.TabIndex = 39
		Me.Label7.Text = "x"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(9, 48)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(12, 13)
		Me.Label8.TabIndex = 38
		Me.Label8.Text = "y"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(9, 73)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(13, 13)
		Me.Label1.TabIndex = 37
		Me.Label1.Text = "h"
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(90, 22)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(23, 13)
		Me.Label15.TabIndex = 36
		Me.Label15.Text = "mm"
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(90, 49)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(23, 13)
		Me.Label16.TabIndex = 35
		Me.Label16.Text = "mm"
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(90, 73)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(15, 13)
		Me.Label17.TabIndex = 34
		Me.Label17.Text = "m"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.edtwkmax)
		Me.Frame4.Controls.Add(Me.edtBeta)
		Me.Frame4.Controls.Add(Me.edtZetaUk)
		Me.Frame4.Controls.Add(Me.edtFIeff)
		Me.Frame4.Controls.Add(Me.Label24)
		Me.Frame4.Controls.Add(Me.Label23)
		Me.Frame4.Controls.Add(Me.Label22)
		Me.Frame4.Controls.Add(Me.Label21)
		Me.Frame4.Controls.Add(Me.Label3)
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(12, 173)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Size = New System.Drawing.Size(228, 130)
		Me.Frame4.TabIndex = 12
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Betongparametrar bruksstadiet"
		'
		'edtwkmax
		'
		Me.edtwkmax.BackColor = System.Drawing.SystemColors.Window
		Me.edtwkmax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtwkmax.Location = New System.Drawing.Point(156, 96)
		Me.edtwkmax.Name = "edtwkmax"
		Me.edtwkmax.Size = New System.Drawing.Size(37, 20)
		Me.edtwkmax.TabIndex = 15
		Me.edtwkmax.Text = "Text1"
		Me.edtwkmax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edtBeta
		'
		Me.edtBeta.BackColor = System.Drawing.SystemColors.Window
		Me.edtBeta.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtBeta.Location = New System.Drawing.Point(156, 19)
		Me.edtBeta.Name = "edtBeta"
		Me.edtBeta.Size = New System.Drawing.Size(37, 20)
		Me.edtBeta.TabIndex = 12
		Me.edtBeta.Text = "Text1"
		Me.edtBeta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edtZetaUk
		'
		Me.edtZetaUk.BackColor = System.Drawing.SystemColors.Window
		Me.edtZetaUk.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtZetaUk.Location = New System.Drawing.Point(156, 44)
		Me.edtZetaUk.Name = "edtZetaUk"
		Me.edtZetaUk.Size = New System.Drawing.Size(37, 20)
		Me.edtZetaUk.TabIndex = 13
		Me.edtZetaUk.Text = "Text2"
		Me.edtZetaUk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edtFIeff
		'
		Me.edtFIeff.BackColor = System.Drawing.SystemColors.Window
		Me.edtFIeff.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtFIeff.Location = New System.Drawing.Point(156, 70)
		Me.edtFIeff.Name = "edtFIeff"
		Me.edtFIeff.Size = New System.Drawing.Size(37, 20)
		Me.edtFIeff.TabIndex = 14
		Me.edtFIeff.Text = "Text3"
		Me.edtFIeff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label24
		'
		Me.Label24.AutoSize = True
		Me.Label24.BackColor = System.Drawing.SystemColors.Control
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(6, 99)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(85, 13)
		Me.Label24.TabIndex = 31
		Me.Label24.Text = "Max sprickbredd"
		'
		'Label23
		'
		Me.Label23.AutoSize = True
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(199, 99)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(23, 13)
		Me.Label23.TabIndex = 30
		Me.Label23.Text = "mm"
		'
		'Label22
		'
		Me.Label22.AutoSize = True
		Me.Label22.BackColor = System.Drawing.SystemColors.Control
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(6, 22)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(139, 13)
		Me.Label22.TabIndex = 29
		Me.Label22.Text = "Lastupprepningsfaktor, beta"
		'
		'Label21
		'
		Me.Label21.AutoSize = True
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(6, 47)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(136, 13)
		Me.Label21.TabIndex = 28
		Me.Label21.Text = "Spricksäkerhetsfaktor, zeta"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(6, 73)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(107, 13)
		Me.Label3.TabIndex = 27
		Me.Label3.Text = "Effektivt kryptal, FIeff"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.edtfd)
		Me.Frame3.Controls.Add(Me.edtYmark)
		Me.Frame3.Controls.Add(Me.edtHmark)
		Me.Frame3.Controls.Add(Me.Label14)
		Me.Frame3.Controls.Add(Me.Label13)
		Me.Frame3.Controls.Add(Me.Label12)
		Me.Frame3.Controls.Add(Me.Label11)
		Me.Frame3.Controls.Add(Me.Label10)
		Me.Frame3.Controls.Add(Me.Label2)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(246, 173)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Size = New System.Drawing.Size(147, 130)
		Me.Frame3.TabIndex = 16
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Mark"
		'
		'edtfd
		'
		Me.edtfd.BackColor = System.Drawing.SystemColors.Window
		Me.edtfd.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtfd.Location = New System.Drawing.Point(58, 71)
		Me.edtfd.Name = "edtfd"
		Me.edtfd.Size = New System.Drawing.Size(41, 20)
		Me.edtfd.TabIndex = 18
		Me.edtfd.Text = "Text10"
		Me.edtfd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edtYmark
		'
		Me.edtYmark.BackColor = System.Drawing.SystemColors.Window
		Me.edtYmark.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtYmark.Location = New System.Drawing.Point(58, 45)
		Me.edtYmark.Name = "edtYmark"
		Me.edtYmark.Size = New System.Drawing.Size(41, 20)
		Me.edtYmark.TabIndex = 17
		Me.edtYmark.Text = "Text9"
		Me.edtYmark.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edtHmark
		'
		Me.edtHmark.BackColor = System.Drawing.SystemColors.Window
		Me.edtHmark.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtHmark.Location = New System.Drawing.Point(58, 19)
		Me.edtHmark.Name = "edtHmark"
		Me.edtHmark.Size = New System.Drawing.Size(41, 20)
		Me.edtHmark.TabIndex = 16
		Me.edtHmark.Text = "Text8"
		Me.edtHmark.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(105, 74)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(26, 13)
		Me.Label14.TabIndex = 25
		Me.Label14.Text = "kPa"
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(105, 48)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(37, 13)
		Me.Label13.TabIndex = 24
		Me.Label13.Text = "kN/m³"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(105, 22)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(15, 13)
		Me.Label12.TabIndex = 23
		Me.Label12.Text = "m"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(6, 74)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(16, 13)
		Me.Label11.TabIndex = 22
		Me.Label11.Text = "fd"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(6, 22)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(12, 13)
		Me.Label10.TabIndex = 21
		Me.Label10.Text = "z"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(5, 48)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(47, 13)
		Me.Label2.TabIndex = 20
		Me.Label2.Text = "Tunghet"
		'
		'dlgGrundplatta
		'
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(402, 350)
		Me.Controls.Add(Me.OKButton)
		Me.Controls.Add(Me.btnBacka)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Frame3)
		Me.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgGrundplatta"
		Me.ShowInTaskbar = False
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Grundplatta"
		Me.Frame5.ResumeLayout(False)
		Me.Frame5.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class

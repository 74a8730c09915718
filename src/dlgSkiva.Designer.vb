<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSkiva
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents btnBacka As System.Windows.Forms.Button
    Friend WithEvents Frame7 As System.Windows.Forms.GroupBox
    Friend WithEvents chkArmTypH As System.Windows.Forms.CheckBox
    Friend WithEvents chkArmTypV As System.Windows.Forms.CheckBox
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents frameHoger As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnDubbelH As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnEnkelH As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnSaknasH As System.Windows.Forms.RadioButton
    Friend WithEvents frameVanster As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnSaknasV As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnEnkelV As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnDubbelV As System.Windows.Forms.RadioButton
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame9 As System.Windows.Forms.GroupBox
    Friend WithEvents edtLengdH As System.Windows.Forms.TextBox
    Friend WithEvents edtSvdH As System.Windows.Forms.TextBox
    Friend WithEvents edtSmdH As System.Windows.Forms.TextBox
    Friend WithEvents cmbRandVillkorH As System.Windows.Forms.ComboBox
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents edtLengdV As System.Windows.Forms.TextBox
    Friend WithEvents edtSvdV As System.Windows.Forms.TextBox
    Friend WithEvents edtSmdV As System.Windows.Forms.TextBox
    Friend WithEvents cmbRandVillkorV As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents edttplatta As System.Windows.Forms.TextBox
    Friend WithEvents edttskiva As System.Windows.Forms.TextBox
    Friend WithEvents edthskiva As System.Windows.Forms.TextBox
    Friend WithEvents edtLengd As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgSkiva))
        Me.OKButton = New System.Windows.Forms.Button()
        Me.btnBacka = New System.Windows.Forms.Button()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.chkArmTypH = New System.Windows.Forms.CheckBox()
        Me.chkArmTypV = New System.Windows.Forms.CheckBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.frameHoger = New System.Windows.Forms.GroupBox()
        Me.rbtnDubbelH = New System.Windows.Forms.RadioButton()
        Me.rbtnEnkelH = New System.Windows.Forms.RadioButton()
        Me.rbtnSaknasH = New System.Windows.Forms.RadioButton()
        Me.frameVanster = New System.Windows.Forms.GroupBox()
        Me.rbtnSaknasV = New System.Windows.Forms.RadioButton()
        Me.rbtnEnkelV = New System.Windows.Forms.RadioButton()
        Me.rbtnDubbelV = New System.Windows.Forms.RadioButton()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.edtLengdH = New System.Windows.Forms.TextBox()
        Me.edtLengdV = New System.Windows.Forms.TextBox()
        Me.Frame9 = New System.Windows.Forms.GroupBox()
        Me.edtSvdH = New System.Windows.Forms.TextBox()
        Me.edtSmdH = New System.Windows.Forms.TextBox()
        Me.cmbRandVillkorH = New System.Windows.Forms.ComboBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.edtSvdV = New System.Windows.Forms.TextBox()
        Me.edtSmdV = New System.Windows.Forms.TextBox()
        Me.cmbRandVillkorV = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.edttplatta = New System.Windows.Forms.TextBox()
        Me.edttskiva = New System.Windows.Forms.TextBox()
        Me.edthskiva = New System.Windows.Forms.TextBox()
        Me.edtLengd = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame7.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.frameHoger.SuspendLayout()
        Me.frameVanster.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OKButton
        '
        Me.OKButton.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKButton.Location = New System.Drawing.Point(447, 269)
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
        Me.btnBacka.Location = New System.Drawing.Point(357, 269)
        Me.btnBacka.Name = "btnBacka"
        Me.btnBacka.Size = New System.Drawing.Size(84, 24)
        Me.btnBacka.TabIndex = 21
        Me.btnBacka.Text = "< &Föregående"
        Me.btnBacka.UseVisualStyleBackColor = True
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.chkArmTypH)
        Me.Frame7.Controls.Add(Me.chkArmTypV)
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(205, 12)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(325, 50)
        Me.Frame7.TabIndex = 11
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Extra armering enligt BH kap 6.6:52 fig :26"
        '
        'chkArmTypH
        '
        Me.chkArmTypH.AutoSize = True
        Me.chkArmTypH.BackColor = System.Drawing.SystemColors.Control
        Me.chkArmTypH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkArmTypH.Location = New System.Drawing.Point(215, 21)
        Me.chkArmTypH.Name = "chkArmTypH"
        Me.chkArmTypH.Size = New System.Drawing.Size(90, 17)
        Me.chkArmTypH.TabIndex = 12
        Me.chkArmTypH.Text = "Höger upplag"
        Me.chkArmTypH.UseVisualStyleBackColor = True
        '
        'chkArmTypV
        '
        Me.chkArmTypV.AutoSize = True
        Me.chkArmTypV.BackColor = System.Drawing.SystemColors.Control
        Me.chkArmTypV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkArmTypV.Location = New System.Drawing.Point(8, 21)
        Me.chkArmTypV.Name = "chkArmTypV"
        Me.chkArmTypV.Size = New System.Drawing.Size(97, 17)
        Me.chkArmTypV.TabIndex = 11
        Me.chkArmTypV.Text = "Vänster upplag"
        Me.chkArmTypV.UseVisualStyleBackColor = True
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.frameHoger)
        Me.Frame4.Controls.Add(Me.frameVanster)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(12, 145)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(187, 117)
        Me.Frame4.TabIndex = 5
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Anslutande platta i uk skiva"
        '
        'frameHoger
        '
        Me.frameHoger.BackColor = System.Drawing.SystemColors.Control
        Me.frameHoger.Controls.Add(Me.rbtnDubbelH)
        Me.frameHoger.Controls.Add(Me.rbtnEnkelH)
        Me.frameHoger.Controls.Add(Me.rbtnSaknasH)
        Me.frameHoger.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameHoger.Location = New System.Drawing.Point(94, 19)
        Me.frameHoger.Name = "frameHoger"
        Me.frameHoger.Size = New System.Drawing.Size(87, 90)
        Me.frameHoger.TabIndex = 8
        Me.frameHoger.TabStop = False
        Me.frameHoger.Text = "Höger"
        '
        'rbtnDubbelH
        '
        Me.rbtnDubbelH.AutoSize = True
        Me.rbtnDubbelH.BackColor = System.Drawing.SystemColors.Control
        Me.rbtnDubbelH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnDubbelH.Location = New System.Drawing.Point(6, 19)
        Me.rbtnDubbelH.Name = "rbtnDubbelH"
        Me.rbtnDubbelH.Size = New System.Drawing.Size(59, 17)
        Me.rbtnDubbelH.TabIndex = 8
        Me.rbtnDubbelH.Text = "Dubbel"
        Me.rbtnDubbelH.UseVisualStyleBackColor = True
        '
        'rbtnEnkelH
        '
        Me.rbtnEnkelH.AutoSize = True
        Me.rbtnEnkelH.BackColor = System.Drawing.SystemColors.Control
        Me.rbtnEnkelH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnEnkelH.Location = New System.Drawing.Point(6, 42)
        Me.rbtnEnkelH.Name = "rbtnEnkelH"
        Me.rbtnEnkelH.Size = New System.Drawing.Size(52, 17)
        Me.rbtnEnkelH.TabIndex = 9
        Me.rbtnEnkelH.Text = "Enkel"
        Me.rbtnEnkelH.UseVisualStyleBackColor = True
        '
        'rbtnSaknasH
        '
        Me.rbtnSaknasH.AutoSize = True
        Me.rbtnSaknasH.BackColor = System.Drawing.SystemColors.Control
        Me.rbtnSaknasH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnSaknasH.Location = New System.Drawing.Point(6, 65)
        Me.rbtnSaknasH.Name = "rbtnSaknasH"
        Me.rbtnSaknasH.Size = New System.Drawing.Size(61, 17)
        Me.rbtnSaknasH.TabIndex = 10
        Me.rbtnSaknasH.Text = "Saknas"
        Me.rbtnSaknasH.UseVisualStyleBackColor = True
        '
        'frameVanster
        '
        Me.frameVanster.BackColor = System.Drawing.SystemColors.Control
        Me.frameVanster.Controls.Add(Me.rbtnSaknasV)
        Me.frameVanster.Controls.Add(Me.rbtnEnkelV)
        Me.frameVanster.Controls.Add(Me.rbtnDubbelV)
        Me.frameVanster.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameVanster.Location = New System.Drawing.Point(6, 19)
        Me.frameVanster.Name = "frameVanster"
        Me.frameVanster.Size = New System.Drawing.Size(82, 90)
        Me.frameVanster.TabIndex = 5
        Me.frameVanster.TabStop = False
        Me.frameVanster.Text = "Vänster"
        '
        'rbtnSaknasV
        '
        Me.rbtnSaknasV.AutoSize = True
        Me.rbtnSaknasV.BackColor = System.Drawing.SystemColors.Control
        Me.rbtnSaknasV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnSaknasV.Location = New System.Drawing.Point(6, 65)
        Me.rbtnSaknasV.Name = "rbtnSaknasV"
        Me.rbtnSaknasV.Size = New System.Drawing.Size(61, 17)
        Me.rbtnSaknasV.TabIndex = 7
        Me.rbtnSaknasV.Text = "Saknas"
        Me.rbtnSaknasV.UseVisualStyleBackColor = True
        '
        'rbtnEnkelV
        '
        Me.rbtnEnkelV.AutoSize = True
        Me.rbtnEnkelV.BackColor = System.Drawing.SystemColors.Control
        Me.rbtnEnkelV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnEnkelV.Location = New System.Drawing.Point(6, 42)
        Me.rbtnEnkelV.Name = "rbtnEnkelV"
        Me.rbtnEnkelV.Size = New System.Drawing.Size(52, 17)
        Me.rbtnEnkelV.TabIndex = 6
        Me.rbtnEnkelV.Text = "Enkel"
        Me.rbtnEnkelV.UseVisualStyleBackColor = True
        '
        'rbtnDubbelV
        '
        Me.rbtnDubbelV.AutoSize = True
        Me.rbtnDubbelV.BackColor = System.Drawing.SystemColors.Control
        Me.rbtnDubbelV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnDubbelV.Location = New System.Drawing.Point(6, 19)
        Me.rbtnDubbelV.Name = "rbtnDubbelV"
        Me.rbtnDubbelV.Size = New System.Drawing.Size(59, 17)
        Me.rbtnDubbelV.TabIndex = 5
        Me.rbtnDubbelV.Text = "Dubbel"
        Me.rbtnDubbelV.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.edtLengdH)
        Me.Frame2.Controls.Add(Me.edtLengdV)
        Me.Frame2.Controls.Add(Me.Frame9)
        Me.Frame2.Controls.Add(Me.Frame3)
        Me.Frame2.Controls.Add(Me.Label16)
        Me.Frame2.Controls.Add(Me.Label15)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(205, 68)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(325, 194)
        Me.Frame2.TabIndex = 13
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Anslutande skiva"
        '
        'edtLengdH
        '
        Me.edtLengdH.BackColor = System.Drawing.SystemColors.Window
        Me.edtLengdH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtLengdH.Location = New System.Drawing.Point(184, 117)
        Me.edtLengdH.Name = "edtLengdH"
        Me.edtLengdH.Size = New System.Drawing.Size(50, 20)
        Me.edtLengdH.TabIndex = 20
        Me.edtLengdH.Text = "Text10"
        Me.edtLengdH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'edtLengdV
        '
        Me.edtLengdV.BackColor = System.Drawing.SystemColors.Window
        Me.edtLengdV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtLengdV.Location = New System.Drawing.Point(72, 117)
        Me.edtLengdV.Name = "edtLengdV"
        Me.edtLengdV.Size = New System.Drawing.Size(50, 20)
        Me.edtLengdV.TabIndex = 19
        Me.edtLengdV.Text = "Text7"
        Me.edtLengdV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.edtSvdH)
        Me.Frame9.Controls.Add(Me.edtSmdH)
        Me.Frame9.Controls.Add(Me.cmbRandVillkorH)
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(178, 19)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(106, 126)
        Me.Frame9.TabIndex = 13
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Höger"
        '
        'edtSvdH
        '
        Me.edtSvdH.BackColor = System.Drawing.SystemColors.Window
        Me.edtSvdH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtSvdH.Location = New System.Drawing.Point(6, 72)
        Me.edtSvdH.Name = "edtSvdH"
        Me.edtSvdH.Size = New System.Drawing.Size(50, 20)
        Me.edtSvdH.TabIndex = 18
        Me.edtSvdH.Text = "Text9"
        Me.edtSvdH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'edtSmdH
        '
        Me.edtSmdH.BackColor = System.Drawing.SystemColors.Window
        Me.edtSmdH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtSmdH.Location = New System.Drawing.Point(6, 46)
        Me.edtSmdH.Name = "edtSmdH"
        Me.edtSmdH.Size = New System.Drawing.Size(50, 20)
        Me.edtSmdH.TabIndex = 16
        Me.edtSmdH.Text = "Text8"
        Me.edtSmdH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbRandVillkorH
        '
        Me.cmbRandVillkorH.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRandVillkorH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRandVillkorH.Location = New System.Drawing.Point(6, 19)
        Me.cmbRandVillkorH.Name = "cmbRandVillkorH"
        Me.cmbRandVillkorH.Size = New System.Drawing.Size(90, 21)
        Me.cmbRandVillkorH.TabIndex = 14
        Me.cmbRandVillkorH.Text = "Combo2"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.edtSvdV)
        Me.Frame3.Controls.Add(Me.edtSmdV)
        Me.Frame3.Controls.Add(Me.cmbRandVillkorV)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(66, 19)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(106, 126)
        Me.Frame3.TabIndex = 13
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Vänster"
        '
        'edtSvdV
        '
        Me.edtSvdV.BackColor = System.Drawing.SystemColors.Window
        Me.edtSvdV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtSvdV.Location = New System.Drawing.Point(6, 72)
        Me.edtSvdV.Name = "edtSvdV"
        Me.edtSvdV.Size = New System.Drawing.Size(50, 20)
        Me.edtSvdV.TabIndex = 17
        Me.edtSvdV.Text = "Text6"
        Me.edtSvdV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'edtSmdV
        '
        Me.edtSmdV.BackColor = System.Drawing.SystemColors.Window
        Me.edtSmdV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtSmdV.Location = New System.Drawing.Point(6, 46)
        Me.edtSmdV.Name = "edtSmdV"
        Me.edtSmdV.Size = New System.Drawing.Size(50, 20)
        Me.edtSmdV.TabIndex = 15
        Me.edtSmdV.Text = "Text5"
        Me.edtSmdV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbRandVillkorV
        '
        Me.cmbRandVillkorV.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRandVillkorV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRandVillkorV.Location = New System.Drawing.Point(6, 19)
        Me.cmbRandVillkorV.Name = "cmbRandVillkorV"
        Me.cmbRandVillkorV.Size = New System.Drawing.Size(90, 21)
        Me.cmbRandVillkorV.TabIndex = 13
        Me.cmbRandVillkorV.Text = "Combo1"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(290, 117)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 13)
        Me.Label16.TabIndex = 43
        Me.Label16.Text = "m"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(290, 94)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 13)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "kN"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(290, 68)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "kNm"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(6, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Randvillkor"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(6, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(61, 13)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "Spännvidd "
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(6, 94)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "Tvärkraft"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(6, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "Moment"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.edttplatta)
        Me.Frame1.Controls.Add(Me.edttskiva)
        Me.Frame1.Controls.Add(Me.edthskiva)
        Me.Frame1.Controls.Add(Me.edtLengd)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(187, 127)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Geometri"
        '
        'edttplatta
        '
        Me.edttplatta.BackColor = System.Drawing.SystemColors.Window
        Me.edttplatta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edttplatta.Location = New System.Drawing.Point(105, 97)
        Me.edttplatta.Name = "edttplatta"
        Me.edttplatta.Size = New System.Drawing.Size(41, 20)
        Me.edttplatta.TabIndex = 4
        Me.edttplatta.Text = "Text4"
        Me.edttplatta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'edttskiva
        '
        Me.edttskiva.BackColor = System.Drawing.SystemColors.Window
        Me.edttskiva.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edttskiva.Location = New System.Drawing.Point(105, 71)
        Me.edttskiva.Name = "edttskiva"
        Me.edttskiva.Size = New System.Drawing.Size(41, 20)
        Me.edttskiva.TabIndex = 3
        Me.edttskiva.Text = "Text3"
        Me.edttskiva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'edthskiva
        '
        Me.edthskiva.BackColor = System.Drawing.SystemColors.Window
        Me.edthskiva.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edthskiva.Location = New System.Drawing.Point(105, 45)
        Me.edthskiva.Name = "edthskiva"
        Me.edthskiva.Size = New System.Drawing.Size(41, 20)
        Me.edthskiva.TabIndex = 2
        Me.edthskiva.Text = "Text2"
        Me.edthskiva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'edtLengd
        '
        Me.edtLengd.BackColor = System.Drawing.SystemColors.Window
        Me.edtLengd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtLengd.Location = New System.Drawing.Point(105, 19)
        Me.edtLengd.Name = "edtLengd"
        Me.edtLengd.Size = New System.Drawing.Size(41, 20)
        Me.edtLengd.TabIndex = 1
        Me.edtLengd.Text = "Text1"
        Me.edtLengd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(151, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 13)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "mm"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(151, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 13)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "mm"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(151, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "m"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(151, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 13)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "m"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Tjocklek platta uk"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Skivans tjocklek"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Skivans totalhöjd"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Spännvidd"
        '
        'dlgSkiva
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(543, 305)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.btnBacka)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSkiva"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Geometri och randvillkor"
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.frameHoger.ResumeLayout(False)
        Me.frameHoger.PerformLayout()
        Me.frameVanster.ResumeLayout(False)
        Me.frameVanster.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class

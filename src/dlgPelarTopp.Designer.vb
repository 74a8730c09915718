<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPelarTopp
#Region "Windows Form Designer generated code "
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgPelarTopp))
		Me.OKButton = New System.Windows.Forms.Button
		Me.btnBacka = New System.Windows.Forms.Button
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.rbtnUndre = New System.Windows.Forms.RadioButton
		Me.rbtnOvre = New System.Windows.Forms.RadioButton
		Me.rbtnDubbelt = New System.Windows.Forms.RadioButton
		Me.rbtnEnkelt = New System.Windows.Forms.RadioButton
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.edtVEd = New System.Windows.Forms.TextBox
		Me.edtHEd = New System.Windows.Forms.TextBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.edtMaxSt = New System.Windows.Forms.TextBox
		Me.edtd2 = New System.Windows.Forms.TextBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.edtb = New System.Windows.Forms.TextBox
		Me.edtapr = New System.Windows.Forms.TextBox
		Me.edta = New System.Windows.Forms.TextBox
		Me.edtl = New System.Windows.Forms.TextBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.lblapr = New System.Windows.Forms.Label
		Me.lbll = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.edth1 = New System.Windows.Forms.TextBox
		Me.edtb1 = New System.Windows.Forms.TextBox
		Me.edta1 = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Frame5.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		'
		'OKButton
		'
		Me.OKButton.BackColor = System.Drawing.SystemColors.Control
		Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OKButton.Location = New System.Drawing.Point(258, 347)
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
		Me.btnBacka.Location = New System.Drawing.Point(168, 347)
		Me.btnBacka.Name = "btnBacka"
		Me.btnBacka.Size = New System.Drawing.Size(84, 24)
		Me.btnBacka.TabIndex = 16
		Me.btnBacka.Text = "< &Föregående"
		Me.btnBacka.UseVisualStyleBackColor = True
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.rbtnUndre)
		Me.Frame5.Controls.Add(Me.rbtnOvre)
		Me.Frame5.Controls.Add(Me.rbtnDubbelt)
		Me.Frame5.Controls.Add(Me.rbtnEnkelt)
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(12, 12)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Size = New System.Drawing.Size(195, 116)
		Me.Frame5.TabIndex = 1
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Antal upplag"
		'
		'rbtnUndre
		'
		Me.rbtnUndre.AutoSize = True
		Me.rbtnUndre.BackColor = System.Drawing.SystemColors.Control
		Me.rbtnUndre.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbtnUndre.Location = New System.Drawing.Point(6, 88)
		Me.rbtnUndre.Name = "rbtnUndre"
		Me.rbtnUndre.Size = New System.Drawing.Size(170, 17)
		Me.rbtnUndre.TabIndex = 4
		Me.rbtnUndre.Text = "Undre upplag med nivåskillnad"
		Me.rbtnUndre.UseVisualStyleBackColor = True
		'
		'rbtnOvre
		'
		Me.rbtnOvre.AutoSize = True
		Me.rbtnOvre.BackColor = System.Drawing.SystemColors.Control
		Me.rbtnOvre.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbtnOvre.Location = New System.Drawing.Point(6, 65)
		Me.rbtnOvre.Name = "rbtnOvre"
		Me.rbtnOvre.Size = New System.Drawing.Size(164, 17)
		Me.rbtnOvre.TabIndex = 3
		Me.rbtnOvre.Text = "Övre upplag med nivåskillnad"
		Me.rbtnOvre.UseVisualStyleBackColor = True
		'
		'rbtnDubbelt
		'
		Me.rbtnDubbelt.AutoSize = True
		Me.rbtnDubbelt.BackColor = System.Drawing.SystemColors.Control
		Me.rbtnDubbelt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbtnDubbelt.Location = New System.Drawing.Point(6, 42)
		Me.rbtnDubbelt.Name = "rbtnDubbelt"
		Me.rbtnDubbelt.Size = New System.Drawing.Size(97, 17)
		Me.rbtnDubbelt.TabIndex = 2
		Me.rbtnDubbelt.Text = "Dubbelt upplag"
		Me.rbtnDubbelt.UseVisualStyleBackColor = True
		'
		'rbtnEnkelt
		'
		Me.rbtnEnkelt.AutoSize = True
		Me.rbtnEnkelt.BackColor = System.Drawing.SystemColors.Control
		Me.rbtnEnkelt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbtnEnkelt.Location = New System.Drawing.Point(6, 19)
		Me.rbtnEnkelt.Name = "rbtnEnkelt"
		Me.rbtnEnkelt.Size = New System.Drawing.Size(155, 17)
		Me.rbtnEnkelt.TabIndex = 1
		Me.rbtnEnkelt.Text = "Ett upplag med centrisk last"
		Me.rbtnEnkelt.UseVisualStyleBackColor = True
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.edtVEd)
		Me.Frame4.Controls.Add(Me.edtHEd)
		Me.Frame4.Controls.Add(Me.Label12)
		Me.Frame4.Controls.Add(Me.Label11)
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(213, 12)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Size = New System.Drawing.Size(129, 116)
		Me.Frame4.TabIndex = 5
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Krafter [kN]"
		'
		'edtVEd
		'
		Me.edtVEd.BackColor = System.Drawing.SystemColors.Window
		Me.edtVEd.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtVEd.Location = New System.Drawing.Point(71, 45)
		Me.edtVEd.Name = "edtVEd"
		Me.edtVEd.Size = New System.Drawing.Size(50, 20)
		Me.edtVEd.TabIndex = 6
		Me.edtVEd.Text = "Text12"
		Me.edtVEd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edtHEd
		'
		Me.edtHEd.BackColor = System.Drawing.SystemColors.Window
		Me.edtHEd.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtHEd.Location = New System.Drawing.Point(71, 19)
		Me.edtHEd.Name = "edtHEd"
		Me.edtHEd.Size = New System.Drawing.Size(50, 20)
		Me.edtHEd.TabIndex = 5
		Me.edtHEd.Text = "Text11"
		Me.edtHEd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(6, 48)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(42, 13)
		Me.Label12.TabIndex = 30
		Me.Label12.Text = "Vertikal"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(6, 21)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(56, 13)
		Me.Label11.TabIndex = 29
		Me.Label11.Text = "Horisontell"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.edtMaxSt)
		Me.Frame3.Controls.Add(Me.edtd2)
		Me.Frame3.Controls.Add(Me.Label6)
		Me.Frame3.Controls.Add(Me.Label4)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(12, 267)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Size = New System.Drawing.Size(330, 71)
		Me.Frame3.TabIndex = 14
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Armeringslager 2"
		'
		'edtMaxSt
		'
		Me.edtMaxSt.BackColor = System.Drawing.SystemColors.Window
		Me.edtMaxSt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtMaxSt.Location = New System.Drawing.Point(154, 45)
		Me.edtMaxSt.Name = "edtMaxSt"
		Me.edtMaxSt.Size = New System.Drawing.Size(33, 20)
		Me.edtMaxSt.TabIndex = 15
		Me.edtMaxSt.Text = "Text3"
		Me.edtMaxSt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edtd2
		'
		Me.edtd2.BackColor = System.Drawing.SystemColors.Window
		Me.edtd2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtd2.Location = New System.Drawing.Point(154, 19)
		Me.edtd2.Name = "edtd2"
		Me.edtd2.Size = New System.Drawing.Size(33, 20)
		Me.edtd2.TabIndex = 14
		Me.edtd2.Text = "Text1"
		Me.edtd2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(6, 48)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(117, 13)
		Me.Label6.TabIndex = 24
		Me.Label6.Text = "Max antal järn per lager"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(6, 22)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(107, 13)
		Me.Label4.TabIndex = 23
		Me.Label4.Text = "Tyngdpunktsavstånd"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.edtb)
		Me.Frame2.Controls.Add(Me.edtapr)
		Me.Frame2.Controls.Add(Me.edta)
		Me.Frame2.Controls.Add(Me.edtl)
		Me.Frame2.Controls.Add(Me.Label7)
		Me.Frame2.Controls.Add(Me.Label5)
		Me.Frame2.Controls.Add(Me.Label8)
		Me.Frame2.Controls.Add(Me.Label10)
		Me.Frame2.Controls.Add(Me.lblapr)
		Me.Frame2.Controls.Add(Me.lbll)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(12, 134)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Size = New System.Drawing.Size(195, 127)
		Me.Frame2.TabIndex = 7
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Geometri [mm]"
		'
		'edtb
		'
		Me.edtb.BackColor = System.Drawing.SystemColors.Window
		Me.edtb.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtb.Location = New System.Drawing.Point(138, 97)
		Me.edtb.Name = "edtb"
		Me.edtb.Size = New System.Drawing.Size(33, 20)
		Me.edtb.TabIndex = 10
		Me.edtb.Text = "Text10"
		Me.edtb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edtapr
		'
		Me.edtapr.BackColor = System.Drawing.SystemColors.Window
		Me.edtapr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtapr.Location = New System.Drawing.Point(138, 71)
		Me.edtapr.Name = "edtapr"
		Me.edtapr.Size = New System.Drawing.Size(33, 20)
		Me.edtapr.TabIndex = 9
		Me.edtapr.Text = "Text9"
		Me.edtapr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edta
		'
		Me.edta.BackColor = System.Drawing.SystemColors.Window
		Me.edta.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edta.Location = New System.Drawing.Point(138, 45)
		Me.edta.Name = "edta"
		Me.edta.Size = New System.Drawing.Size(33, 20)
		Me.edta.TabIndex = 8
		Me.edta.Text = "Text8"
		Me.edta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edtl
		'
		Me.edtl.BackColor = System.Drawing.SystemColors.Window
		Me.edtl.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtl.Location = New System.Drawing.Point(138, 19)
		Me.edtl.Name = "edtl"
		Me.edtl.Size = New System.Drawing.Size(33, 20)
		Me.edtl.TabIndex = 7
		Me.edtl.Text = "Text7"
		Me.edtl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(120, 74)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(15, 13)
		Me.Label7.TabIndex = 34
		Me.Label7.Text = "a'"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(120, 48)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(13, 13)
		Me.Label5.TabIndex = 33
		Me.Label5.Text = "a"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(6, 48)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(67, 13)
		Me.Label8.TabIndex = 31
		Me.Label8.Text = "Kantavstånd"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(6, 100)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(82, 13)
		Me.Label10.TabIndex = 27
		Me.Label10.Text = "Bredd pelartopp"
		'
		'lblapr
		'
		Me.lblapr.AutoSize = True
		Me.lblapr.BackColor = System.Drawing.SystemColors.Control
		Me.lblapr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblapr.Location = New System.Drawing.Point(6, 74)
		Me.lblapr.Name = "lblapr"
		Me.lblapr.Size = New System.Drawing.Size(98, 13)
		Me.lblapr.TabIndex = 26
		Me.lblapr.Text = "Utkragande upplag"
		'
		'lbll
		'
		Me.lbll.AutoSize = True
		Me.lbll.BackColor = System.Drawing.SystemColors.Control
		Me.lbll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbll.Location = New System.Drawing.Point(6, 22)
		Me.lbll.Name = "lbll"
		Me.lbll.Size = New System.Drawing.Size(123, 13)
		Me.lbll.TabIndex = 25
		Me.lbll.Text = "Avståndet mellan upplag"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.edth1)
		Me.Frame1.Controls.Add(Me.edtb1)
		Me.Frame1.Controls.Add(Me.edta1)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(209, 134)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(133, 127)
		Me.Frame1.TabIndex = 11
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Syll [mm]"
		'
		'edth1
		'
		Me.edth1.BackColor = System.Drawing.SystemColors.Window
		Me.edth1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edth1.Location = New System.Drawing.Point(74, 71)
		Me.edth1.Name = "edth1"
		Me.edth1.Size = New System.Drawing.Size(33, 20)
		Me.edth1.TabIndex = 13
		Me.edth1.Text = "Text6"
		Me.edth1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edtb1
		'
		Me.edtb1.BackColor = System.Drawing.SystemColors.Window
		Me.edtb1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edtb1.Location = New System.Drawing.Point(74, 45)
		Me.edtb1.Name = "edtb1"
		Me.edtb1.Size = New System.Drawing.Size(33, 20)
		Me.edtb1.TabIndex = 12
		Me.edtb1.Text = "Text5"
		Me.edtb1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'edta1
		'
		Me.edta1.BackColor = System.Drawing.SystemColors.Window
		Me.edta1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.edta1.Location = New System.Drawing.Point(74, 19)
		Me.edta1.Name = "edta1"
		Me.edta1.Size = New System.Drawing.Size(33, 20)
		Me.edta1.TabIndex = 11
		Me.edta1.Text = "Text4"
		Me.edta1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(6, 74)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(29, 13)
		Me.Label3.TabIndex = 20
		Me.Label3.Text = "Höjd"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(6, 48)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(35, 13)
		Me.Label2.TabIndex = 19
		Me.Label2.Text = "Bredd"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(6, 22)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(37, 13)
		Me.Label1.TabIndex = 18
		Me.Label1.Text = "Längd"
		'
		'dlgPelarTopp
		'
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.OKButton
		Me.ClientSize = New System.Drawing.Size(354, 383)
		Me.Controls.Add(Me.OKButton)
		Me.Controls.Add(Me.btnBacka)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgPelarTopp"
		Me.ShowInTaskbar = False
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Geometri"
		Me.Frame5.ResumeLayout(False)
		Me.Frame5.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents OKButton As System.Windows.Forms.Button
	Friend WithEvents btnBacka As System.Windows.Forms.Button
	Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
	Friend WithEvents rbtnUndre As System.Windows.Forms.RadioButton
	Friend WithEvents rbtnOvre As System.Windows.Forms.RadioButton
	Friend WithEvents rbtnDubbelt As System.Windows.Forms.RadioButton
	Friend WithEvents rbtnEnkelt As System.Windows.Forms.RadioButton
	Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
	Friend WithEvents edtVEd As System.Windows.Forms.TextBox
	Friend WithEvents edtHEd As System.Windows.Forms.TextBox
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
	Friend WithEvents edtMaxSt As System.Windows.Forms.TextBox
	Friend WithEvents edtd2 As System.Windows.Forms.TextBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
	Friend WithEvents edtb As System.Windows.Forms.TextBox
	Friend WithEvents edtapr As System.Windows.Forms.TextBox
	Friend WithEvents edta As System.Windows.Forms.TextBox
	Friend WithEvents edtl As System.Windows.Forms.TextBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents lblapr As System.Windows.Forms.Label
	Friend WithEvents lbll As System.Windows.Forms.Label
	Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
	Friend WithEvents edth1 As System.Windows.Forms.TextBox
	Friend WithEvents edtb1 As System.Windows.Forms.TextBox
	Friend WithEvents edta1 As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
#End Region 
End Class

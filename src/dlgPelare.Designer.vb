<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPelare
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgPelare))
        Me.btnBacka = New System.Windows.Forms.Button()
        Me.OKButton = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.edtAntalPelare = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtnGiven = New System.Windows.Forms.RadioButton()
        Me.rbtnDimensionera = New System.Windows.Forms.RadioButton()
        Me.rbtnSymmetrisk = New System.Windows.Forms.RadioButton()
        Me.FrameAntalJarn = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.edtAntalJarn = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.edtMEd_SLS = New System.Windows.Forms.TextBox()
        Me.edtNEd_SLS = New System.Windows.Forms.TextBox()
        Me.edtNexc = New System.Windows.Forms.TextBox()
        Me.edtNsdBrott = New System.Windows.Forms.TextBox()
        Me.edtMsdBrott = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.edtPelarLangd = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbEuler = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbKrokningsfordelning = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.labelKryptal = New System.Windows.Forms.Label()
        Me.edtKryptal = New System.Windows.Forms.TextBox()
        Me.Frame2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FrameAntalJarn.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBacka
        '
        Me.btnBacka.BackColor = System.Drawing.SystemColors.Control
        Me.btnBacka.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnBacka, "btnBacka")
        Me.btnBacka.Name = "btnBacka"
        Me.btnBacka.UseVisualStyleBackColor = True
        '
        'OKButton
        '
        Me.OKButton.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.OKButton, "OKButton")
        Me.OKButton.Name = "OKButton"
        Me.OKButton.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.edtAntalPelare)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.Frame2, "Frame2")
        Me.Frame2.Name = "Frame2"
        Me.Frame2.TabStop = False
        '
        'edtAntalPelare
        '
        Me.edtAntalPelare.BackColor = System.Drawing.SystemColors.Window
        Me.edtAntalPelare.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.edtAntalPelare, "edtAntalPelare")
        Me.edtAntalPelare.Name = "edtAntalPelare"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Name = "Label10"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.rbtnGiven)
        Me.GroupBox1.Controls.Add(Me.rbtnDimensionera)
        Me.GroupBox1.Controls.Add(Me.rbtnSymmetrisk)
        Me.GroupBox1.Controls.Add(Me.FrameAntalJarn)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'rbtnGiven
        '
        resources.ApplyResources(Me.rbtnGiven, "rbtnGiven")
        Me.rbtnGiven.BackColor = System.Drawing.SystemColors.Control
        Me.rbtnGiven.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnGiven.Name = "rbtnGiven"
        Me.rbtnGiven.UseVisualStyleBackColor = True
        '
        'rbtnDimensionera
        '
        resources.ApplyResources(Me.rbtnDimensionera, "rbtnDimensionera")
        Me.rbtnDimensionera.BackColor = System.Drawing.SystemColors.Control
        Me.rbtnDimensionera.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnDimensionera.Name = "rbtnDimensionera"
        Me.rbtnDimensionera.UseVisualStyleBackColor = True
        '
        'rbtnSymmetrisk
        '
        resources.ApplyResources(Me.rbtnSymmetrisk, "rbtnSymmetrisk")
        Me.rbtnSymmetrisk.BackColor = System.Drawing.SystemColors.Control
        Me.rbtnSymmetrisk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnSymmetrisk.Name = "rbtnSymmetrisk"
        Me.rbtnSymmetrisk.UseVisualStyleBackColor = True
        '
        'FrameAntalJarn
        '
        Me.FrameAntalJarn.BackColor = System.Drawing.SystemColors.Control
        Me.FrameAntalJarn.Controls.Add(Me.Label14)
        Me.FrameAntalJarn.Controls.Add(Me.edtAntalJarn)
        Me.FrameAntalJarn.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.FrameAntalJarn, "FrameAntalJarn")
        Me.FrameAntalJarn.Name = "FrameAntalJarn"
        Me.FrameAntalJarn.TabStop = False
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Name = "Label14"
        '
        'edtAntalJarn
        '
        Me.edtAntalJarn.BackColor = System.Drawing.SystemColors.Window
        Me.edtAntalJarn.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.edtAntalJarn, "edtAntalJarn")
        Me.edtAntalJarn.Name = "edtAntalJarn"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.edtMEd_SLS)
        Me.GroupBox2.Controls.Add(Me.edtNEd_SLS)
        Me.GroupBox2.Controls.Add(Me.edtNexc)
        Me.GroupBox2.Controls.Add(Me.edtNsdBrott)
        Me.GroupBox2.Controls.Add(Me.edtMsdBrott)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        '
        'edtMEd_SLS
        '
        Me.edtMEd_SLS.BackColor = System.Drawing.SystemColors.Window
        Me.edtMEd_SLS.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.edtMEd_SLS, "edtMEd_SLS")
        Me.edtMEd_SLS.Name = "edtMEd_SLS"
        '
        'edtNEd_SLS
        '
        Me.edtNEd_SLS.BackColor = System.Drawing.SystemColors.Window
        Me.edtNEd_SLS.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.edtNEd_SLS, "edtNEd_SLS")
        Me.edtNEd_SLS.Name = "edtNEd_SLS"
        '
        'edtNexc
        '
        Me.edtNexc.BackColor = System.Drawing.SystemColors.Window
        Me.edtNexc.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.edtNexc, "edtNexc")
        Me.edtNexc.Name = "edtNexc"
        '
        'edtNsdBrott
        '
        Me.edtNsdBrott.BackColor = System.Drawing.SystemColors.Window
        Me.edtNsdBrott.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.edtNsdBrott, "edtNsdBrott")
        Me.edtNsdBrott.Name = "edtNsdBrott"
        '
        'edtMsdBrott
        '
        Me.edtMsdBrott.BackColor = System.Drawing.SystemColors.Window
        Me.edtMsdBrott.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.edtMsdBrott, "edtMsdBrott")
        Me.edtMsdBrott.Name = "edtMsdBrott"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Name = "Label15"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Name = "Label16"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Name = "Label19"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Name = "Label20"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.edtPelarLangd)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.cmbEuler)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.cmbKrokningsfordelning)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.labelKryptal)
        Me.GroupBox3.Controls.Add(Me.edtKryptal)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'edtPelarLangd
        '
        Me.edtPelarLangd.BackColor = System.Drawing.SystemColors.Window
        Me.edtPelarLangd.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.edtPelarLangd, "edtPelarLangd")
        Me.edtPelarLangd.Name = "edtPelarLangd"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Name = "Label4"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Name = "Label11"
        '
        'cmbEuler
        '
        Me.cmbEuler.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEuler.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.cmbEuler, "cmbEuler")
        Me.cmbEuler.Name = "cmbEuler"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Name = "Label5"
        '
        'cmbKrokningsfordelning
        '
        Me.cmbKrokningsfordelning.FormattingEnabled = True
        resources.ApplyResources(Me.cmbKrokningsfordelning, "cmbKrokningsfordelning")
        Me.cmbKrokningsfordelning.Name = "cmbKrokningsfordelning"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Name = "Label8"
        '
        'labelKryptal
        '
        resources.ApplyResources(Me.labelKryptal, "labelKryptal")
        Me.labelKryptal.BackColor = System.Drawing.SystemColors.Control
        Me.labelKryptal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labelKryptal.Name = "labelKryptal"
        '
        'edtKryptal
        '
        Me.edtKryptal.BackColor = System.Drawing.SystemColors.Window
        Me.edtKryptal.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.edtKryptal, "edtKryptal")
        Me.edtKryptal.Name = "edtKryptal"
        '
        'dlgPelare
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.OKButton
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.btnBacka)
        Me.Controls.Add(Me.OKButton)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgPelare"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.FrameAntalJarn.ResumeLayout(False)
        Me.FrameAntalJarn.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnBacka As Button
    Friend WithEvents OKButton As Button
    Friend WithEvents Frame2 As GroupBox
    Friend WithEvents edtAntalPelare As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbtnGiven As RadioButton
    Friend WithEvents rbtnDimensionera As RadioButton
    Friend WithEvents FrameAntalJarn As GroupBox
    Friend WithEvents edtAntalJarn As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents edtMEd_SLS As TextBox
    Friend WithEvents edtNEd_SLS As TextBox
    Friend WithEvents edtNexc As TextBox
    Friend WithEvents edtNsdBrott As TextBox
    Friend WithEvents edtMsdBrott As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents cmbKrokningsfordelning As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents labelKryptal As Label
    Friend WithEvents edtKryptal As TextBox
    Friend WithEvents edtPelarLangd As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents cmbEuler As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents rbtnSymmetrisk As RadioButton
End Class

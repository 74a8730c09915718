<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgKrafter
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    Friend WithEvents btnBacka As System.Windows.Forms.Button
    Friend WithEvents btnBorttag As System.Windows.Forms.Button
    Friend WithEvents btnNy As System.Windows.Forms.Button
    Friend WithEvents listKrafter As System.Windows.Forms.ListBox
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnUnderkant As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnOverkant As System.Windows.Forms.RadioButton
    Friend WithEvents cmbTyp As System.Windows.Forms.ComboBox
    Friend WithEvents edtStart As System.Windows.Forms.TextBox
    Friend WithEvents edtVanster As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents edtUtbredning As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents edtHoger As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents OKButton As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgKrafter))
        Me.btnBacka = New System.Windows.Forms.Button()
        Me.btnBorttag = New System.Windows.Forms.Button()
        Me.btnNy = New System.Windows.Forms.Button()
        Me.listKrafter = New System.Windows.Forms.ListBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.edtHoger = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.edtUtbredning = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.edtStart = New System.Windows.Forms.TextBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.rbtnUnderkant = New System.Windows.Forms.RadioButton()
        Me.rbtnOverkant = New System.Windows.Forms.RadioButton()
        Me.cmbTyp = New System.Windows.Forms.ComboBox()
        Me.edtVanster = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.OKButton = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBacka
        '
        Me.btnBacka.BackColor = System.Drawing.SystemColors.Control
        Me.btnBacka.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBacka.Location = New System.Drawing.Point(188, 229)
        Me.btnBacka.Name = "btnBacka"
        Me.btnBacka.Size = New System.Drawing.Size(84, 24)
        Me.btnBacka.TabIndex = 10
        Me.btnBacka.Text = "< &Föregående"
        Me.btnBacka.UseVisualStyleBackColor = True
        '
        'btnBorttag
        '
        Me.btnBorttag.BackColor = System.Drawing.SystemColors.Control
        Me.btnBorttag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBorttag.Location = New System.Drawing.Point(72, 139)
        Me.btnBorttag.Name = "btnBorttag"
        Me.btnBorttag.Size = New System.Drawing.Size(50, 24)
        Me.btnBorttag.TabIndex = 3
        Me.btnBorttag.Text = "Ta &bort"
        Me.btnBorttag.UseVisualStyleBackColor = True
        '
        'btnNy
        '
        Me.btnNy.BackColor = System.Drawing.SystemColors.Control
        Me.btnNy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNy.Location = New System.Drawing.Point(12, 139)
        Me.btnNy.Name = "btnNy"
        Me.btnNy.Size = New System.Drawing.Size(50, 24)
        Me.btnNy.TabIndex = 2
        Me.btnNy.Text = "&Ny"
        Me.btnNy.UseVisualStyleBackColor = True
        '
        'listKrafter
        '
        Me.listKrafter.BackColor = System.Drawing.SystemColors.Window
        Me.listKrafter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.listKrafter.Location = New System.Drawing.Point(12, 12)
        Me.listKrafter.Name = "listKrafter"
        Me.listKrafter.Size = New System.Drawing.Size(110, 121)
        Me.listKrafter.TabIndex = 1
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.edtHoger)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.edtUtbredning)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.edtStart)
        Me.Frame1.Controls.Add(Me.Frame2)
        Me.Frame1.Controls.Add(Me.cmbTyp)
        Me.Frame1.Controls.Add(Me.edtVanster)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(128, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(234, 211)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Kraft"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(147, 127)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "kN,kNm"
        '
        'edtHoger
        '
        Me.edtHoger.BackColor = System.Drawing.SystemColors.Window
        Me.edtHoger.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtHoger.Location = New System.Drawing.Point(84, 124)
        Me.edtHoger.Name = "edtHoger"
        Me.edtHoger.Size = New System.Drawing.Size(57, 20)
        Me.edtHoger.TabIndex = 4
        Me.edtHoger.Text = "Text1"
        Me.edtHoger.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Storlek höger"
        '
        'edtUtbredning
        '
        Me.edtUtbredning.BackColor = System.Drawing.SystemColors.Window
        Me.edtUtbredning.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtUtbredning.Location = New System.Drawing.Point(84, 72)
        Me.edtUtbredning.Name = "edtUtbredning"
        Me.edtUtbredning.Size = New System.Drawing.Size(41, 20)
        Me.edtUtbredning.TabIndex = 2
        Me.edtUtbredning.Text = "Text1"
        Me.edtUtbredning.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Utbredning"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(129, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "m"
        '
        'edtStart
        '
        Me.edtStart.BackColor = System.Drawing.SystemColors.Window
        Me.edtStart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtStart.Location = New System.Drawing.Point(84, 46)
        Me.edtStart.Name = "edtStart"
        Me.edtStart.Size = New System.Drawing.Size(41, 20)
        Me.edtStart.TabIndex = 1
        Me.edtStart.Text = "Text1"
        Me.edtStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.rbtnUnderkant)
        Me.Frame2.Controls.Add(Me.rbtnOverkant)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(9, 159)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(163, 41)
        Me.Frame2.TabIndex = 8
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Kraften angriper "
        '
        'rbtnUnderkant
        '
        Me.rbtnUnderkant.AutoSize = True
        Me.rbtnUnderkant.BackColor = System.Drawing.SystemColors.Control
        Me.rbtnUnderkant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnUnderkant.Location = New System.Drawing.Point(75, 19)
        Me.rbtnUnderkant.Name = "rbtnUnderkant"
        Me.rbtnUnderkant.Size = New System.Drawing.Size(75, 17)
        Me.rbtnUnderkant.TabIndex = 1
        Me.rbtnUnderkant.Text = "Underkant"
        Me.rbtnUnderkant.UseVisualStyleBackColor = True
        '
        'rbtnOverkant
        '
        Me.rbtnOverkant.AutoSize = True
        Me.rbtnOverkant.BackColor = System.Drawing.SystemColors.Control
        Me.rbtnOverkant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnOverkant.Location = New System.Drawing.Point(6, 19)
        Me.rbtnOverkant.Name = "rbtnOverkant"
        Me.rbtnOverkant.Size = New System.Drawing.Size(69, 17)
        Me.rbtnOverkant.TabIndex = 0
        Me.rbtnOverkant.Text = "Överkant"
        Me.rbtnOverkant.UseVisualStyleBackColor = True
        '
        'cmbTyp
        '
        Me.cmbTyp.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTyp.Location = New System.Drawing.Point(84, 19)
        Me.cmbTyp.Name = "cmbTyp"
        Me.cmbTyp.Size = New System.Drawing.Size(98, 21)
        Me.cmbTyp.TabIndex = 0
        Me.cmbTyp.Text = "Combo2"
        '
        'edtVanster
        '
        Me.edtVanster.BackColor = System.Drawing.SystemColors.Window
        Me.edtVanster.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtVanster.Location = New System.Drawing.Point(84, 98)
        Me.edtVanster.Name = "edtVanster"
        Me.edtVanster.Size = New System.Drawing.Size(57, 20)
        Me.edtVanster.TabIndex = 3
        Me.edtVanster.Text = "Text3"
        Me.edtVanster.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Storlek vänster"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Typ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Start"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(147, 101)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "kN,kNm"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(131, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "m"
        '
        'OKButton
        '
        Me.OKButton.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKButton.Location = New System.Drawing.Point(278, 229)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(84, 24)
        Me.OKButton.TabIndex = 0
        Me.OKButton.Text = "&Stäng"
        Me.OKButton.UseVisualStyleBackColor = True
        '
        'dlgKrafter
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(376, 262)
        Me.Controls.Add(Me.btnBacka)
        Me.Controls.Add(Me.btnBorttag)
        Me.Controls.Add(Me.btnNy)
        Me.Controls.Add(Me.listKrafter)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.OKButton)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgKrafter"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Krafter"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

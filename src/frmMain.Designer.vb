<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits clsfrm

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

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuArkiv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOppna As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSpara As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSenaste As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSkrivUt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAvsluta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIndata As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGuide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGrundplatta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSnittkrafter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBerakna As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHjalp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents picRitning As System.Windows.Forms.PictureBox
    Friend WithEvents txtRapport As System.Windows.Forms.TextBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents dlgOppna As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSpara As System.Windows.Forms.SaveFileDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuArkiv = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOppna = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSpara = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSenaste = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSkrivUt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAvsluta = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIndata = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGuide = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGrundplatta = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSnittkrafter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBerakna = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHjalp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOm = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.picRitning = New System.Windows.Forms.PictureBox()
        Me.txtRapport = New System.Windows.Forms.TextBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.dlgOppna = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSpara = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArkiv, Me.mnuIndata, Me.mnuBerakna, Me.mnuHjalp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'mnuArkiv
        '
        Me.mnuArkiv.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOppna, Me.mnuSpara, Me.mnuSenaste, Me.mnuSkrivUt, Me.mnuAvsluta})
        Me.mnuArkiv.Name = "mnuArkiv"
        Me.mnuArkiv.Text = "&Arkiv"
        '
        'mnuOppna
        '
        Me.mnuOppna.Name = "mnuOppna"
        Me.mnuOppna.Text = "&Öppna..."
        '
        'mnuSpara
        '
        Me.mnuSpara.Name = "mnuSpara"
        Me.mnuSpara.Text = "&Spara..."
        '
        'mnuSenaste
        '
        Me.mnuSenaste.Name = "mnuSenaste"
        '
        'mnuSkrivUt
        '
        Me.mnuSkrivUt.Name = "mnuSkrivUt"
        Me.mnuSkrivUt.Text = "Skriv &ut"
        '
        'mnuAvsluta
        '
        Me.mnuAvsluta.Name = "mnuAvsluta"
        Me.mnuAvsluta.Text = "A&vsluta"
        '
        'mnuIndata
        '
        Me.mnuIndata.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGuide, Me.mnuGrundplatta, Me.mnuSnittkrafter})
        Me.mnuIndata.Name = "mnuIndata"
        Me.mnuIndata.Text = "&Indata"
        '
        'mnuGuide
        '
        Me.mnuGuide.Name = "mnuGuide"
        Me.mnuGuide.Text = "&Guide"
        '
        'mnuGrundplatta
        '
        Me.mnuGrundplatta.Name = "mnuGrundplatta"
        Me.mnuGrundplatta.Text = "G&rundplatta..."
        '
        'mnuSnittkrafter
        '
        Me.mnuSnittkrafter.Name = "mnuSnittkrafter"
        Me.mnuSnittkrafter.Text = "&Snittkrafter..."
        '
        'mnuBerakna
        '
        Me.mnuBerakna.Name = "mnuBerakna"
        Me.mnuBerakna.Text = "&Beräkna"
        '
        'mnuHjalp
        '
        Me.mnuHjalp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOm})
        Me.mnuHjalp.Name = "mnuHjalp"
        Me.mnuHjalp.Text = "&Hjälp"
        '
        'mnuOm
        '
        Me.mnuOm.Name = "mnuOm"
        Me.mnuOm.Text = "&Om"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.Panel1.Controls.Add(Me.picRitning)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtRapport)
        Me.SplitContainer1.Size = New System.Drawing.Size(800, 676)
        Me.SplitContainer1.SplitterDistance = 280
        Me.SplitContainer1.TabIndex = 1
        '
        'picRitning
        '
        Me.picRitning.BackColor = System.Drawing.Color.White
        Me.picRitning.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picRitning.Name = "picRitning"
        Me.picRitning.TabStop = False
        '
        'txtRapport
        '
        Me.txtRapport.BackColor = System.Drawing.Color.White
        Me.txtRapport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRapport.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtRapport.Multiline = True
        Me.txtRapport.Name = "txtRapport"
        Me.txtRapport.ReadOnly = True
        Me.txtRapport.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRapport.TabStop = False
        Me.txtRapport.WordWrap = False
        '
        'dlgOppna, dlgSpara
        '
        Me.dlgOppna.Filter = "Indata (*.ec240)|*.ec240|Alla filer (*.*)|*.*"
        Me.dlgSpara.Filter = "Indata (*.ec240)|*.ec240|Alla filer (*.*)|*.*"
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(800, 700)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Grundplatta"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

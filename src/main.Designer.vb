<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.TSselCom = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSimpDBcom = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSinsSP = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSinsSL = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSespDBcom = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Stampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_admin = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMeta = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSBsito_P = New System.Windows.Forms.ToolStripButton()
        Me.TSBsito_L = New System.Windows.Forms.ToolStripButton()
        Me.TSBDBesp = New System.Windows.Forms.ToolStripButton()
        Me.TSB_pdf = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSS_label = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsl1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsl2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsl3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSselCom, Me.TSimpDBcom, Me.TSinsSP, Me.TSinsSL, Me.TSespDBcom, Me.TS_Stampa, Me.TS_admin, Me.TSMeta})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(900, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'TSselCom
        '
        Me.TSselCom.Name = "TSselCom"
        Me.TSselCom.Text = "Comune"
        '
        'TSimpDBcom
        '
        Me.TSimpDBcom.Enabled = False
        Me.TSimpDBcom.Name = "TSimpDBcom"
        Me.TSimpDBcom.Text = "Importa"
        '
        'TSinsSP
        '
        Me.TSinsSP.Enabled = False
        Me.TSinsSP.Name = "TSinsSP"
        Me.TSinsSP.Text = "Nuovo sito puntuale"
        '
        'TSinsSL
        '
        Me.TSinsSL.Enabled = False
        Me.TSinsSL.Name = "TSinsSL"
        Me.TSinsSL.Text = "Nuovo sito lineare"
        '
        'TSespDBcom
        '
        Me.TSespDBcom.Enabled = False
        Me.TSespDBcom.Name = "TSespDBcom"
        Me.TSespDBcom.Text = "Esporta"
        '
        'TS_Stampa
        '
        Me.TS_Stampa.Enabled = False
        Me.TS_Stampa.Name = "TS_Stampa"
        Me.TS_Stampa.Text = "Stampa"
        '
        'TS_admin
        '
        Me.TS_admin.Enabled = False
        Me.TS_admin.Name = "TS_admin"
        Me.TS_admin.Text = "Amministrazione"
        '
        'TSMeta
        '
        Me.TSMeta.Enabled = False
        Me.TSMeta.Name = "TSMeta"
        Me.TSMeta.Text = "Metadati"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBsito_P, Me.TSBsito_L, Me.TSBDBesp, Me.TSB_pdf})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(900, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'TSBsito_P
        '
        Me.TSBsito_P.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSBsito_P.Name = "TSBsito_P"
        Me.TSBsito_P.Text = "Siti puntuali"
        Me.TSBsito_P.Visible = False
        '
        'TSBsito_L
        '
        Me.TSBsito_L.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSBsito_L.Name = "TSBsito_L"
        Me.TSBsito_L.Text = "Siti lineari"
        Me.TSBsito_L.Visible = False
        '
        'TSBDBesp
        '
        Me.TSBDBesp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSBDBesp.Name = "TSBDBesp"
        Me.TSBDBesp.Text = "Esporta banca dati"
        Me.TSBDBesp.Visible = False
        '
        'TSB_pdf
        '
        Me.TSB_pdf.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_pdf.Name = "TSB_pdf"
        Me.TSB_pdf.Text = "Scheda PDF"
        Me.TSB_pdf.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSS_label, Me.tsl1, Me.tsl2, Me.tsl3})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 428)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(900, 22)
        Me.StatusStrip1.TabIndex = 2
        '
        'TSS_label
        '
        Me.TSS_label.Name = "TSS_label"
        Me.TSS_label.Text = "Selezionare un Comune"
        '
        'tsl1
        '
        Me.tsl1.Name = "tsl1"
        Me.tsl1.Text = ""
        Me.tsl1.Visible = False
        '
        'tsl2
        '
        Me.tsl2.Name = "tsl2"
        Me.tsl2.Text = ""
        Me.tsl2.Visible = False
        '
        'tsl3
        '
        Me.tsl3.Name = "tsl3"
        Me.tsl3.Text = ""
        Me.tsl3.Visible = False
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 450)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "main"
        Me.Text = "Banca dati delle indagini"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents TSselCom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSimpDBcom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSinsSP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSinsSL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSespDBcom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS_Stampa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS_admin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMeta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSBsito_P As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBsito_L As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBDBesp As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_pdf As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSS_label As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsl1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsl2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsl3 As System.Windows.Forms.ToolStripStatusLabel
End Class

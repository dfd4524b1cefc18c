<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cerca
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cerca))
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TXBistat1 = New System.Windows.Forms.TextBox()
        Me.CMBregione = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CMBcomune = New System.Windows.Forms.ComboBox()
        Me.CMBprovincia = New System.Windows.Forms.ComboBox()
        Me.TXBistat3 = New System.Windows.Forms.TextBox()
        Me.TXBistat2 = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.BTTvisualizza = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.CBdb = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label11
        '
        Me.Label11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(10, 51)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 17)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Regione"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXBistat1
        '
        Me.TXBistat1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXBistat1.BackColor = System.Drawing.SystemColors.Window
        Me.TXBistat1.Enabled = False
        Me.TXBistat1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXBistat1.Location = New System.Drawing.Point(370, 45)
        Me.TXBistat1.Margin = New System.Windows.Forms.Padding(0)
        Me.TXBistat1.Name = "TXBistat1"
        Me.TXBistat1.ReadOnly = True
        Me.TXBistat1.Size = New System.Drawing.Size(115, 25)
        Me.TXBistat1.TabIndex = 5
        Me.TXBistat1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CMBregione
        '
        Me.CMBregione.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.CMBregione.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMBregione.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.CMBregione.BackColor = System.Drawing.SystemColors.Window
        Me.CMBregione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMBregione.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBregione.FormattingEnabled = True
        Me.CMBregione.Location = New System.Drawing.Point(110, 45)
        Me.CMBregione.Margin = New System.Windows.Forms.Padding(0)
        Me.CMBregione.Name = "CMBregione"
        Me.CMBregione.Size = New System.Drawing.Size(250, 25)
        Me.CMBregione.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 81)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 17)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Provincia"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 111)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 17)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Comune"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMBcomune
        '
        Me.CMBcomune.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMBcomune.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.CMBcomune.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMBcomune.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBcomune.FormattingEnabled = True
        Me.CMBcomune.Location = New System.Drawing.Point(110, 105)
        Me.CMBcomune.Margin = New System.Windows.Forms.Padding(0)
        Me.CMBcomune.Name = "CMBcomune"
        Me.CMBcomune.Size = New System.Drawing.Size(250, 25)
        Me.CMBcomune.TabIndex = 10
        '
        'CMBprovincia
        '
        Me.CMBprovincia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMBprovincia.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.CMBprovincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMBprovincia.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBprovincia.FormattingEnabled = True
        Me.CMBprovincia.Location = New System.Drawing.Point(110, 75)
        Me.CMBprovincia.Margin = New System.Windows.Forms.Padding(0)
        Me.CMBprovincia.Name = "CMBprovincia"
        Me.CMBprovincia.Size = New System.Drawing.Size(250, 25)
        Me.CMBprovincia.TabIndex = 7
        '
        'TXBistat3
        '
        Me.TXBistat3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXBistat3.BackColor = System.Drawing.SystemColors.Window
        Me.TXBistat3.Enabled = False
        Me.TXBistat3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXBistat3.Location = New System.Drawing.Point(370, 105)
        Me.TXBistat3.Margin = New System.Windows.Forms.Padding(0)
        Me.TXBistat3.Name = "TXBistat3"
        Me.TXBistat3.ReadOnly = True
        Me.TXBistat3.Size = New System.Drawing.Size(115, 25)
        Me.TXBistat3.TabIndex = 11
        Me.TXBistat3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXBistat2
        '
        Me.TXBistat2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXBistat2.BackColor = System.Drawing.SystemColors.Window
        Me.TXBistat2.Enabled = False
        Me.TXBistat2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXBistat2.Location = New System.Drawing.Point(370, 75)
        Me.TXBistat2.Margin = New System.Windows.Forms.Padding(0)
        Me.TXBistat2.Name = "TXBistat2"
        Me.TXBistat2.ReadOnly = True
        Me.TXBistat2.Size = New System.Drawing.Size(115, 25)
        Me.TXBistat2.TabIndex = 8
        Me.TXBistat2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(25, 25)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BTTvisualizza})
        Me.ToolStrip1.Location = New System.Drawing.Point(388, 233)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(97, 32)
        Me.ToolStrip1.TabIndex = 23
        Me.ToolStrip1.Text = "Cerca"
        '
        'BTTvisualizza
        '
        Me.BTTvisualizza.Enabled = False
        Me.BTTvisualizza.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTTvisualizza.Image = My.Resources.Resources._16
        Me.BTTvisualizza.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BTTvisualizza.Name = "BTTvisualizza"
        Me.BTTvisualizza.Size = New System.Drawing.Size(94, 29)
        Me.BTTvisualizza.Text = "&Conferma"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'CBdb
        '
        Me.CBdb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBdb.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBdb.FormattingEnabled = True
        Me.CBdb.Location = New System.Drawing.Point(110, 204)
        Me.CBdb.Name = "CBdb"
        Me.CBdb.Size = New System.Drawing.Size(250, 25)
        Me.CBdb.TabIndex = 24
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 16)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Selezionare Regione, Provincia e Comune"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 148)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(257, 16)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "oppure sceglire dalla lista seguente"
        Me.Label2.UseMnemonic = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 175)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(291, 16)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "un comune precedentemente selezionato"
        Me.Label3.UseMnemonic = False
        '
        'Cerca
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(493, 273)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CBdb)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TXBistat1)
        Me.Controls.Add(Me.CMBregione)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.CMBcomune)
        Me.Controls.Add(Me.CMBprovincia)
        Me.Controls.Add(Me.TXBistat3)
        Me.Controls.Add(Me.TXBistat2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Cerca"
        Me.Text = "Selezione del Comune"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TXBistat1 As System.Windows.Forms.TextBox
    Friend WithEvents CMBregione As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CMBcomune As System.Windows.Forms.ComboBox
    Friend WithEvents CMBprovincia As System.Windows.Forms.ComboBox
    Friend WithEvents TXBistat3 As System.Windows.Forms.TextBox
    Friend WithEvents TXBistat2 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents BTTvisualizza As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CBdb As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class

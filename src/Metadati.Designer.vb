<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Metadati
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tbDataM = New System.Windows.Forms.TextBox()
        Me.tbDataM1 = New System.Windows.Forms.DateTimePicker()
        Me.tbsiteResM = New System.Windows.Forms.TextBox()
        Me.tbemailResM = New System.Windows.Forms.TextBox()
        Me.tbResM = New System.Windows.Forms.TextBox()
        Me.tbIDmeta = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.tbDataPdato1 = New System.Windows.Forms.DateTimePicker()
        Me.tbdescD = New System.Windows.Forms.TextBox()
        Me.tbsitePCD = New System.Windows.Forms.TextBox()
        Me.tbemailPCD = New System.Windows.Forms.TextBox()
        Me.tbPCD = New System.Windows.Forms.TextBox()
        Me.tbdataPdato = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbsitePdato = New System.Windows.Forms.TextBox()
        Me.tbemailPdato = New System.Windows.Forms.TextBox()
        Me.tbPdato = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbscala = New System.Windows.Forms.TextBox()
        Me.tbestN = New System.Windows.Forms.TextBox()
        Me.tbestS = New System.Windows.Forms.TextBox()
        Me.tbestE = New System.Windows.Forms.TextBox()
        Me.tbestO = New System.Windows.Forms.TextBox()
        Me.cbscala = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.tbgene = New System.Windows.Forms.TextBox()
        Me.tbprec = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBdel = New System.Windows.Forms.ToolStripButton()
        Me.TSBsav = New System.Windows.Forms.ToolStripButton()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel1.Controls.Add(Me.tbDataM)
        Me.Panel1.Controls.Add(Me.tbDataM1)
        Me.Panel1.Controls.Add(Me.tbsiteResM)
        Me.Panel1.Controls.Add(Me.tbemailResM)
        Me.Panel1.Controls.Add(Me.tbResM)
        Me.Panel1.Controls.Add(Me.tbIDmeta)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(12, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(820, 171)
        Me.Panel1.TabIndex = 52
        '
        'tbDataM
        '
        Me.tbDataM.Location = New System.Drawing.Point(412, 142)
        Me.tbDataM.Name = "tbDataM"
        Me.tbDataM.Size = New System.Drawing.Size(100, 20)
        Me.tbDataM.TabIndex = 43
        Me.tbDataM.Visible = False
        '
        'tbDataM1
        '
        Me.tbDataM1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tbDataM1.Location = New System.Drawing.Point(254, 141)
        Me.tbDataM1.Name = "tbDataM1"
        Me.tbDataM1.Size = New System.Drawing.Size(107, 20)
        Me.tbDataM1.TabIndex = 42
        '
        'tbsiteResM
        '
        Me.tbsiteResM.Location = New System.Drawing.Point(253, 114)
        Me.tbsiteResM.Name = "tbsiteResM"
        Me.tbsiteResM.Size = New System.Drawing.Size(555, 20)
        Me.tbsiteResM.TabIndex = 4
        '
        'tbemailResM
        '
        Me.tbemailResM.Location = New System.Drawing.Point(253, 88)
        Me.tbemailResM.Name = "tbemailResM"
        Me.tbemailResM.Size = New System.Drawing.Size(555, 20)
        Me.tbemailResM.TabIndex = 3
        '
        'tbResM
        '
        Me.tbResM.Location = New System.Drawing.Point(253, 63)
        Me.tbResM.Name = "tbResM"
        Me.tbResM.Size = New System.Drawing.Size(555, 20)
        Me.tbResM.TabIndex = 2
        '
        'tbIDmeta
        '
        Me.tbIDmeta.Enabled = False
        Me.tbIDmeta.Location = New System.Drawing.Point(253, 37)
        Me.tbIDmeta.Name = "tbIDmeta"
        Me.tbIDmeta.Size = New System.Drawing.Size(140, 20)
        Me.tbIDmeta.TabIndex = 41
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 15)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "Data del metadato"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(172, 15)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Sito Responsabile del metadato"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(186, 15)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "e-mail Responsabile del metadato"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(149, 15)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Responsabile del metadato"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 15)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "ID Metadato"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Location = New System.Drawing.Point(1, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(819, 28)
        Me.Panel2.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label22.Location = New System.Drawing.Point(3, 2)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(187, 21)
        Me.Label22.TabIndex = 53
        Me.Label22.Text = "Informazioni sui metadati"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel3.Controls.Add(Me.tbDataPdato1)
        Me.Panel3.Controls.Add(Me.tbdescD)
        Me.Panel3.Controls.Add(Me.tbsitePCD)
        Me.Panel3.Controls.Add(Me.tbemailPCD)
        Me.Panel3.Controls.Add(Me.tbPCD)
        Me.Panel3.Controls.Add(Me.tbdataPdato)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.tbsitePdato)
        Me.Panel3.Controls.Add(Me.tbemailPdato)
        Me.Panel3.Controls.Add(Me.tbPdato)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Location = New System.Drawing.Point(11, 211)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(820, 264)
        Me.Panel3.TabIndex = 53
        '
        'tbDataPdato1
        '
        Me.tbDataPdato1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tbDataPdato1.Location = New System.Drawing.Point(255, 118)
        Me.tbDataPdato1.Name = "tbDataPdato1"
        Me.tbDataPdato1.Size = New System.Drawing.Size(107, 20)
        Me.tbDataPdato1.TabIndex = 48
        '
        'tbdescD
        '
        Me.tbdescD.Location = New System.Drawing.Point(254, 145)
        Me.tbdescD.Name = "tbdescD"
        Me.tbdescD.Size = New System.Drawing.Size(555, 20)
        Me.tbdescD.TabIndex = 10
        '
        'tbsitePCD
        '
        Me.tbsitePCD.Location = New System.Drawing.Point(254, 232)
        Me.tbsitePCD.Name = "tbsitePCD"
        Me.tbsitePCD.Size = New System.Drawing.Size(555, 20)
        Me.tbsitePCD.TabIndex = 13
        '
        'tbemailPCD
        '
        Me.tbemailPCD.Location = New System.Drawing.Point(254, 204)
        Me.tbemailPCD.Name = "tbemailPCD"
        Me.tbemailPCD.Size = New System.Drawing.Size(555, 20)
        Me.tbemailPCD.TabIndex = 12
        '
        'tbPCD
        '
        Me.tbPCD.Location = New System.Drawing.Point(254, 174)
        Me.tbPCD.Name = "tbPCD"
        Me.tbPCD.Size = New System.Drawing.Size(555, 20)
        Me.tbPCD.TabIndex = 11
        '
        'tbdataPdato
        '
        Me.tbdataPdato.Location = New System.Drawing.Point(412, 119)
        Me.tbdataPdato.Name = "tbdataPdato"
        Me.tbdataPdato.Size = New System.Drawing.Size(103, 20)
        Me.tbdataPdato.TabIndex = 9
        Me.tbdataPdato.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(13, 239)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(133, 15)
        Me.Label13.TabIndex = 47
        Me.Label13.Text = "Sito ""Punto di contatto"""
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 208)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(147, 15)
        Me.Label12.TabIndex = 46
        Me.Label12.Text = "e-mail ""Punto di contatto"""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(13, 178)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(156, 15)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = """Punto di contatto"" del dato"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 150)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 15)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Descrizione dato"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 124)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 15)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "Data del dato"
        '
        'tbsitePdato
        '
        Me.tbsitePdato.Location = New System.Drawing.Point(254, 88)
        Me.tbsitePdato.Name = "tbsitePdato"
        Me.tbsitePdato.Size = New System.Drawing.Size(555, 20)
        Me.tbsitePdato.TabIndex = 8
        '
        'tbemailPdato
        '
        Me.tbemailPdato.Location = New System.Drawing.Point(254, 61)
        Me.tbemailPdato.Name = "tbemailPdato"
        Me.tbemailPdato.Size = New System.Drawing.Size(555, 20)
        Me.tbemailPdato.TabIndex = 7
        '
        'tbPdato
        '
        Me.tbPdato.Location = New System.Drawing.Point(254, 35)
        Me.tbPdato.Name = "tbPdato"
        Me.tbPdato.Size = New System.Drawing.Size(555, 20)
        Me.tbPdato.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(138, 15)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Sito Proprietario del dato"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(152, 15)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "e-mail Proprietario del dato"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(115, 15)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Proprietario del dato"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label23)
        Me.Panel4.Location = New System.Drawing.Point(12, 211)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(820, 27)
        Me.Panel4.TabIndex = 0
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label23.Location = New System.Drawing.Point(3, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(157, 21)
        Me.Label23.TabIndex = 54
        Me.Label23.Text = "Informazioni sul dato"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel7.Controls.Add(Me.Label21)
        Me.Panel7.Controls.Add(Me.tbscala)
        Me.Panel7.Controls.Add(Me.tbestN)
        Me.Panel7.Controls.Add(Me.tbestS)
        Me.Panel7.Controls.Add(Me.tbestE)
        Me.Panel7.Controls.Add(Me.tbestO)
        Me.Panel7.Controls.Add(Me.cbscala)
        Me.Panel7.Controls.Add(Me.Label18)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.Label16)
        Me.Panel7.Controls.Add(Me.Label15)
        Me.Panel7.Controls.Add(Me.Label14)
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.Location = New System.Drawing.Point(12, 482)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(819, 112)
        Me.Panel7.TabIndex = 54
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(256, 60)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 15)
        Me.Label21.TabIndex = 63
        Me.Label21.Text = "Ovest"
        '
        'tbscala
        '
        Me.tbscala.Enabled = False
        Me.tbscala.Location = New System.Drawing.Point(705, 34)
        Me.tbscala.Name = "tbscala"
        Me.tbscala.Size = New System.Drawing.Size(103, 20)
        Me.tbscala.TabIndex = 62
        Me.tbscala.Visible = False
        '
        'tbestN
        '
        Me.tbestN.Location = New System.Drawing.Point(705, 76)
        Me.tbestN.Name = "tbestN"
        Me.tbestN.Size = New System.Drawing.Size(103, 20)
        Me.tbestN.TabIndex = 17
        '
        'tbestS
        '
        Me.tbestS.Location = New System.Drawing.Point(555, 76)
        Me.tbestS.Name = "tbestS"
        Me.tbestS.Size = New System.Drawing.Size(103, 20)
        Me.tbestS.TabIndex = 17
        '
        'tbestE
        '
        Me.tbestE.Location = New System.Drawing.Point(403, 76)
        Me.tbestE.Name = "tbestE"
        Me.tbestE.Size = New System.Drawing.Size(103, 20)
        Me.tbestE.TabIndex = 16
        '
        'tbestO
        '
        Me.tbestO.Location = New System.Drawing.Point(253, 76)
        Me.tbestO.Name = "tbestO"
        Me.tbestO.Size = New System.Drawing.Size(103, 20)
        Me.tbestO.TabIndex = 15
        '
        'cbscala
        '
        Me.cbscala.FormattingEnabled = True
        Me.cbscala.Location = New System.Drawing.Point(253, 33)
        Me.cbscala.Name = "cbscala"
        Me.cbscala.Size = New System.Drawing.Size(121, 21)
        Me.cbscala.TabIndex = 14
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(708, 60)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(34, 15)
        Me.Label18.TabIndex = 56
        Me.Label18.Text = "Nord"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(557, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 15)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "Sud"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(406, 60)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(22, 15)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "Est"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 86)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(63, 15)
        Me.Label15.TabIndex = 53
        Me.Label15.Text = "Estensione"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 36)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 15)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "Scala"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Panel8.Controls.Add(Me.Label30)
        Me.Panel8.Location = New System.Drawing.Point(-1, 1)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(821, 27)
        Me.Panel8.TabIndex = 0
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label30.Location = New System.Drawing.Point(3, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(242, 21)
        Me.Label30.TabIndex = 55
        Me.Label30.Text = "Classificazioni, vincoli e copertura"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel9.Controls.Add(Me.tbgene)
        Me.Panel9.Controls.Add(Me.tbprec)
        Me.Panel9.Controls.Add(Me.Label20)
        Me.Panel9.Controls.Add(Me.Label19)
        Me.Panel9.Controls.Add(Me.Panel10)
        Me.Panel9.Location = New System.Drawing.Point(12, 601)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(819, 122)
        Me.Panel9.TabIndex = 55
        '
        'tbgene
        '
        Me.tbgene.Location = New System.Drawing.Point(255, 61)
        Me.tbgene.Multiline = True
        Me.tbgene.Name = "tbgene"
        Me.tbgene.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbgene.Size = New System.Drawing.Size(553, 55)
        Me.tbgene.TabIndex = 19
        '
        'tbprec
        '
        Me.tbprec.Location = New System.Drawing.Point(255, 34)
        Me.tbprec.Name = "tbprec"
        Me.tbprec.Size = New System.Drawing.Size(103, 20)
        Me.tbprec.TabIndex = 18
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(14, 61)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(112, 15)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "Genealogia del dato"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(14, 34)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(193, 15)
        Me.Label19.TabIndex = 50
        Me.Label19.Text = "Precisione del dato (errore in metri)"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Panel10.Controls.Add(Me.Label31)
        Me.Panel10.Location = New System.Drawing.Point(-1, 1)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(821, 27)
        Me.Panel10.TabIndex = 1
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label31.Location = New System.Drawing.Point(3, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(60, 21)
        Me.Label31.TabIndex = 55
        Me.Label31.Text = "Qualità"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.TSBdel, Me.TSBsav})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(839, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSBdel
        '
        Me.TSBdel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSBdel.Image = My.Resources.Resources.cancel_48
        Me.TSBdel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBdel.Name = "TSBdel"
        Me.TSBdel.Size = New System.Drawing.Size(76, 22)
        Me.TSBdel.Text = "Cancella"
        '
        'TSBsav
        '
        Me.TSBsav.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSBsav.Image = My.Resources.Resources.floppy_disk_48
        Me.TSBsav.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBsav.Name = "TSBsav"
        Me.TSBsav.Size = New System.Drawing.Size(58, 22)
        Me.TSBsav.Text = "Salva"
        '
        'Metadati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(839, 729)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Metadati"
        Me.ShowIcon = False
        Me.Text = "Metadati"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents tbsiteResM As System.Windows.Forms.TextBox
    Friend WithEvents tbemailResM As System.Windows.Forms.TextBox
    Friend WithEvents tbResM As System.Windows.Forms.TextBox
    Friend WithEvents tbIDmeta As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents tbdescD As System.Windows.Forms.TextBox
    Friend WithEvents tbsitePCD As System.Windows.Forms.TextBox
    Friend WithEvents tbemailPCD As System.Windows.Forms.TextBox
    Friend WithEvents tbPCD As System.Windows.Forms.TextBox
    Friend WithEvents tbdataPdato As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbsitePdato As System.Windows.Forms.TextBox
    Friend WithEvents tbemailPdato As System.Windows.Forms.TextBox
    Friend WithEvents tbPdato As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbscala As System.Windows.Forms.TextBox
    Friend WithEvents tbestN As System.Windows.Forms.TextBox
    Friend WithEvents tbestS As System.Windows.Forms.TextBox
    Friend WithEvents tbestE As System.Windows.Forms.TextBox
    Friend WithEvents tbestO As System.Windows.Forms.TextBox
    Friend WithEvents cbscala As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents tbgene As System.Windows.Forms.TextBox
    Friend WithEvents tbprec As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSBdel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBsav As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbDataM1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tbDataM As System.Windows.Forms.TextBox
    Friend WithEvents tbDataPdato1 As System.Windows.Forms.DateTimePicker
End Class

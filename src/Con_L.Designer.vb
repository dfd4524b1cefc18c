<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Con_L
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
        Me.LBsiti = New System.Windows.Forms.ListBox()
        Me.BTTnuovo_sito = New System.Windows.Forms.Button()
        Me.BTTsalva_sito = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pkey_spu = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.id_spu = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ubicazione_prov = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ubicazione_com = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dp_siti = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.data_sito = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.coord_x = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.coord_y = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.quota_slm = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CBmodcoor = New SoftMS.ComboLista()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.bcoord_x = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.bcoord_y = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.bquota_slm = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.mod_identcoord = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.desc_modcoord = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.note_sito = New System.Windows.Forms.TextBox()
        Me.LBinda = New System.Windows.Forms.ListBox()
        Me.BTTnuovo_inda = New System.Windows.Forms.Button()
        Me.BTTsalva_inda = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.pkey_indpu = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Ipkey_spu = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.id_indpu = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.id_indpuex = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CBclaInd = New SoftMS.ComboLista()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.classe_ind = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CBtipInd = New SoftMS.ComboLista()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tipo_ind = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.arch_ex = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.doc_pag = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.dp_inda = New System.Windows.Forms.DateTimePicker()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.data_ind = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.doc_ind = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.note_ind = New System.Windows.Forms.TextBox()
        Me.LBpara = New System.Windows.Forms.ListBox()
        Me.BTTnuovo_para = New System.Windows.Forms.Button()
        Me.BTTsalva_para = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.pkey_parpu = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Ppkey_indpu = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.id_parpu = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.umis = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.CBtipPar = New SoftMS.ComboLista()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.tipo_par = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.CBbounds = New SoftMS.ComboLista()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.valore = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.pprof_top = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.pprof_bot = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.pspessore = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.dp_para = New System.Windows.Forms.DateTimePicker()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.pquota_slm_top = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.pquota_slm_bot = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.data_par = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.CBattmis = New SoftMS.ComboLista()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.attend_mis = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.note_par = New System.Windows.Forms.TextBox()
        Me.CBvalore = New SoftMS.ComboLista()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LBsiti
        '
        Me.LBsiti.FormattingEnabled = True
        Me.LBsiti.Location = New System.Drawing.Point(10, 10)
        Me.LBsiti.Name = "LBsiti"
        Me.LBsiti.Size = New System.Drawing.Size(150, 140)
        Me.LBsiti.TabIndex = 0
        '
        'BTTnuovo_sito
        '
        Me.BTTnuovo_sito.Location = New System.Drawing.Point(10, 153)
        Me.BTTnuovo_sito.Name = "BTTnuovo_sito"
        Me.BTTnuovo_sito.Size = New System.Drawing.Size(72, 25)
        Me.BTTnuovo_sito.TabIndex = 1
        Me.BTTnuovo_sito.Text = "Nuovo"
        Me.BTTnuovo_sito.UseVisualStyleBackColor = True
        '
        'BTTsalva_sito
        '
        Me.BTTsalva_sito.Location = New System.Drawing.Point(86, 153)
        Me.BTTsalva_sito.Name = "BTTsalva_sito"
        Me.BTTsalva_sito.Size = New System.Drawing.Size(72, 25)
        Me.BTTsalva_sito.TabIndex = 2
        Me.BTTsalva_sito.Text = "Salva"
        Me.BTTsalva_sito.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(170, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(830, 170)
        Me.Panel1.TabIndex = 3
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.pkey_spu)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.id_spu)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.ubicazione_prov)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.ubicazione_com)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.dp_siti)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.data_sito)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.coord_x)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.coord_y)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.quota_slm)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.CBmodcoor)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.bcoord_x)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.bcoord_y)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.bquota_slm)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.mod_identcoord)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.desc_modcoord)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.note_sito)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Chiave"
        '
        'pkey_spu
        '
        Me.pkey_spu.Location = New System.Drawing.Point(100, 8)
        Me.pkey_spu.Name = "pkey_spu"
        Me.pkey_spu.ReadOnly = True
        Me.pkey_spu.Size = New System.Drawing.Size(100, 20)
        Me.pkey_spu.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(210, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "ID sito"
        '
        'id_spu
        '
        Me.id_spu.Location = New System.Drawing.Point(305, 8)
        Me.id_spu.Name = "id_spu"
        Me.id_spu.Size = New System.Drawing.Size(100, 20)
        Me.id_spu.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(415, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Provincia"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(510, 8)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(620, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Cod. provincia"
        '
        'ubicazione_prov
        '
        Me.ubicazione_prov.Location = New System.Drawing.Point(715, 8)
        Me.ubicazione_prov.Name = "ubicazione_prov"
        Me.ubicazione_prov.ReadOnly = True
        Me.ubicazione_prov.Size = New System.Drawing.Size(100, 20)
        Me.ubicazione_prov.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Comune"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(100, 35)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(100, 20)
        Me.TextBox3.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(210, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Cod. comune"
        '
        'ubicazione_com
        '
        Me.ubicazione_com.Location = New System.Drawing.Point(305, 35)
        Me.ubicazione_com.Name = "ubicazione_com"
        Me.ubicazione_com.ReadOnly = True
        Me.ubicazione_com.Size = New System.Drawing.Size(100, 20)
        Me.ubicazione_com.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(415, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Data"
        '
        'dp_siti
        '
        Me.dp_siti.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp_siti.Location = New System.Drawing.Point(510, 35)
        Me.dp_siti.Name = "dp_siti"
        Me.dp_siti.Size = New System.Drawing.Size(100, 20)
        Me.dp_siti.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(620, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Data (testo)"
        '
        'data_sito
        '
        Me.data_sito.Location = New System.Drawing.Point(715, 35)
        Me.data_sito.Name = "data_sito"
        Me.data_sito.ReadOnly = True
        Me.data_sito.Size = New System.Drawing.Size(100, 20)
        Me.data_sito.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 65)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "X inizio"
        '
        'coord_x
        '
        Me.coord_x.Location = New System.Drawing.Point(100, 62)
        Me.coord_x.Name = "coord_x"
        Me.coord_x.Size = New System.Drawing.Size(100, 20)
        Me.coord_x.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(210, 65)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Y inizio"
        '
        'coord_y
        '
        Me.coord_y.Location = New System.Drawing.Point(305, 62)
        Me.coord_y.Name = "coord_y"
        Me.coord_y.Size = New System.Drawing.Size(100, 20)
        Me.coord_y.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(415, 65)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Quota inizio"
        '
        'quota_slm
        '
        Me.quota_slm.Location = New System.Drawing.Point(510, 62)
        Me.quota_slm.Name = "quota_slm"
        Me.quota_slm.Size = New System.Drawing.Size(100, 20)
        Me.quota_slm.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(620, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Modo coord."
        '
        'CBmodcoor
        '
        Me.CBmodcoor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBmodcoor.FormattingEnabled = True
        Me.CBmodcoor.Location = New System.Drawing.Point(715, 62)
        Me.CBmodcoor.Name = "CBmodcoor"
        Me.CBmodcoor.Size = New System.Drawing.Size(100, 21)
        Me.CBmodcoor.TabIndex = 15
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(5, 92)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "X fine"
        '
        'bcoord_x
        '
        Me.bcoord_x.Location = New System.Drawing.Point(100, 89)
        Me.bcoord_x.Name = "bcoord_x"
        Me.bcoord_x.Size = New System.Drawing.Size(100, 20)
        Me.bcoord_x.TabIndex = 16
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(210, 92)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Y fine"
        '
        'bcoord_y
        '
        Me.bcoord_y.Location = New System.Drawing.Point(305, 89)
        Me.bcoord_y.Name = "bcoord_y"
        Me.bcoord_y.Size = New System.Drawing.Size(100, 20)
        Me.bcoord_y.TabIndex = 17
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(415, 92)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Quota fine"
        '
        'bquota_slm
        '
        Me.bquota_slm.Location = New System.Drawing.Point(510, 89)
        Me.bquota_slm.Name = "bquota_slm"
        Me.bquota_slm.Size = New System.Drawing.Size(100, 20)
        Me.bquota_slm.TabIndex = 18
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(620, 92)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Cod. modo coord."
        '
        'mod_identcoord
        '
        Me.mod_identcoord.Location = New System.Drawing.Point(715, 89)
        Me.mod_identcoord.Name = "mod_identcoord"
        Me.mod_identcoord.ReadOnly = True
        Me.mod_identcoord.Size = New System.Drawing.Size(100, 20)
        Me.mod_identcoord.TabIndex = 19
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(5, 119)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Descr. coord."
        '
        'desc_modcoord
        '
        Me.desc_modcoord.Location = New System.Drawing.Point(100, 116)
        Me.desc_modcoord.Name = "desc_modcoord"
        Me.desc_modcoord.Size = New System.Drawing.Size(100, 20)
        Me.desc_modcoord.TabIndex = 20
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(210, 119)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Note"
        '
        'note_sito
        '
        Me.note_sito.Location = New System.Drawing.Point(305, 116)
        Me.note_sito.Name = "note_sito"
        Me.note_sito.Size = New System.Drawing.Size(100, 20)
        Me.note_sito.TabIndex = 21
        '
        'LBinda
        '
        Me.LBinda.FormattingEnabled = True
        Me.LBinda.Location = New System.Drawing.Point(10, 190)
        Me.LBinda.Name = "LBinda"
        Me.LBinda.Size = New System.Drawing.Size(150, 140)
        Me.LBinda.TabIndex = 22
        '
        'BTTnuovo_inda
        '
        Me.BTTnuovo_inda.Location = New System.Drawing.Point(10, 333)
        Me.BTTnuovo_inda.Name = "BTTnuovo_inda"
        Me.BTTnuovo_inda.Size = New System.Drawing.Size(72, 25)
        Me.BTTnuovo_inda.TabIndex = 23
        Me.BTTnuovo_inda.Text = "Nuova"
        Me.BTTnuovo_inda.UseVisualStyleBackColor = True
        '
        'BTTsalva_inda
        '
        Me.BTTsalva_inda.Location = New System.Drawing.Point(86, 333)
        Me.BTTsalva_inda.Name = "BTTsalva_inda"
        Me.BTTsalva_inda.Size = New System.Drawing.Size(72, 25)
        Me.BTTsalva_inda.TabIndex = 24
        Me.BTTsalva_inda.Text = "Salva"
        Me.BTTsalva_inda.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(170, 190)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(830, 170)
        Me.Panel3.TabIndex = 25
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.pkey_indpu)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Ipkey_spu)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.id_indpu)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.id_indpuex)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.CBclaInd)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.classe_ind)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.CBtipInd)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.tipo_ind)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.arch_ex)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.doc_pag)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.dp_inda)
        Me.Panel3.Controls.Add(Me.Label30)
        Me.Panel3.Controls.Add(Me.data_ind)
        Me.Panel3.Controls.Add(Me.Label31)
        Me.Panel3.Controls.Add(Me.doc_ind)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.note_ind)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(5, 11)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Chiave"
        '
        'pkey_indpu
        '
        Me.pkey_indpu.Location = New System.Drawing.Point(100, 8)
        Me.pkey_indpu.Name = "pkey_indpu"
        Me.pkey_indpu.ReadOnly = True
        Me.pkey_indpu.Size = New System.Drawing.Size(100, 20)
        Me.pkey_indpu.TabIndex = 26
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(210, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Chiave sito"
        '
        'Ipkey_spu
        '
        Me.Ipkey_spu.Location = New System.Drawing.Point(305, 8)
        Me.Ipkey_spu.Name = "Ipkey_spu"
        Me.Ipkey_spu.ReadOnly = True
        Me.Ipkey_spu.Size = New System.Drawing.Size(100, 20)
        Me.Ipkey_spu.TabIndex = 27
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(415, 11)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "ID indagine"
        '
        'id_indpu
        '
        Me.id_indpu.Location = New System.Drawing.Point(510, 8)
        Me.id_indpu.Name = "id_indpu"
        Me.id_indpu.Size = New System.Drawing.Size(100, 20)
        Me.id_indpu.TabIndex = 28
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(620, 11)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "ID esterno"
        '
        'id_indpuex
        '
        Me.id_indpuex.Location = New System.Drawing.Point(715, 8)
        Me.id_indpuex.Name = "id_indpuex"
        Me.id_indpuex.Size = New System.Drawing.Size(100, 20)
        Me.id_indpuex.TabIndex = 29
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(5, 38)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Classe"
        '
        'CBclaInd
        '
        Me.CBclaInd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBclaInd.FormattingEnabled = True
        Me.CBclaInd.Location = New System.Drawing.Point(100, 35)
        Me.CBclaInd.Name = "CBclaInd"
        Me.CBclaInd.Size = New System.Drawing.Size(100, 21)
        Me.CBclaInd.TabIndex = 30
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(210, 38)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Cod. classe"
        '
        'classe_ind
        '
        Me.classe_ind.Location = New System.Drawing.Point(305, 35)
        Me.classe_ind.Name = "classe_ind"
        Me.classe_ind.ReadOnly = True
        Me.classe_ind.Size = New System.Drawing.Size(100, 20)
        Me.classe_ind.TabIndex = 31
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(415, 38)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Tipo"
        '
        'CBtipInd
        '
        Me.CBtipInd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBtipInd.FormattingEnabled = True
        Me.CBtipInd.Location = New System.Drawing.Point(510, 35)
        Me.CBtipInd.Name = "CBtipInd"
        Me.CBtipInd.Size = New System.Drawing.Size(100, 21)
        Me.CBtipInd.TabIndex = 32
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(620, 38)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Cod. tipo"
        '
        'tipo_ind
        '
        Me.tipo_ind.Location = New System.Drawing.Point(715, 35)
        Me.tipo_ind.Name = "tipo_ind"
        Me.tipo_ind.ReadOnly = True
        Me.tipo_ind.Size = New System.Drawing.Size(100, 20)
        Me.tipo_ind.TabIndex = 33
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(5, 65)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Archivio"
        '
        'arch_ex
        '
        Me.arch_ex.Location = New System.Drawing.Point(100, 62)
        Me.arch_ex.Name = "arch_ex"
        Me.arch_ex.Size = New System.Drawing.Size(100, 20)
        Me.arch_ex.TabIndex = 34
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(210, 65)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Pagine doc."
        '
        'doc_pag
        '
        Me.doc_pag.Location = New System.Drawing.Point(305, 62)
        Me.doc_pag.Name = "doc_pag"
        Me.doc_pag.Size = New System.Drawing.Size(100, 20)
        Me.doc_pag.TabIndex = 35
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(415, 65)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Data"
        '
        'dp_inda
        '
        Me.dp_inda.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp_inda.Location = New System.Drawing.Point(510, 62)
        Me.dp_inda.Name = "dp_inda"
        Me.dp_inda.Size = New System.Drawing.Size(100, 20)
        Me.dp_inda.TabIndex = 36
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(620, 65)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Data (testo)"
        '
        'data_ind
        '
        Me.data_ind.Location = New System.Drawing.Point(715, 62)
        Me.data_ind.Name = "data_ind"
        Me.data_ind.ReadOnly = True
        Me.data_ind.Size = New System.Drawing.Size(100, 20)
        Me.data_ind.TabIndex = 37
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(5, 92)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Documento"
        '
        'doc_ind
        '
        Me.doc_ind.Location = New System.Drawing.Point(100, 89)
        Me.doc_ind.Name = "doc_ind"
        Me.doc_ind.Size = New System.Drawing.Size(100, 20)
        Me.doc_ind.TabIndex = 38
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(210, 92)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Note"
        '
        'note_ind
        '
        Me.note_ind.Location = New System.Drawing.Point(305, 89)
        Me.note_ind.Name = "note_ind"
        Me.note_ind.Size = New System.Drawing.Size(100, 20)
        Me.note_ind.TabIndex = 39
        '
        'LBpara
        '
        Me.LBpara.FormattingEnabled = True
        Me.LBpara.Location = New System.Drawing.Point(10, 370)
        Me.LBpara.Name = "LBpara"
        Me.LBpara.Size = New System.Drawing.Size(150, 140)
        Me.LBpara.TabIndex = 40
        '
        'BTTnuovo_para
        '
        Me.BTTnuovo_para.Location = New System.Drawing.Point(10, 513)
        Me.BTTnuovo_para.Name = "BTTnuovo_para"
        Me.BTTnuovo_para.Size = New System.Drawing.Size(72, 25)
        Me.BTTnuovo_para.TabIndex = 41
        Me.BTTnuovo_para.Text = "Nuovo"
        Me.BTTnuovo_para.UseVisualStyleBackColor = True
        '
        'BTTsalva_para
        '
        Me.BTTsalva_para.Location = New System.Drawing.Point(86, 513)
        Me.BTTsalva_para.Name = "BTTsalva_para"
        Me.BTTsalva_para.Size = New System.Drawing.Size(72, 25)
        Me.BTTsalva_para.TabIndex = 42
        Me.BTTsalva_para.Text = "Salva"
        Me.BTTsalva_para.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(170, 370)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(830, 170)
        Me.Panel4.TabIndex = 43
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Controls.Add(Me.pkey_parpu)
        Me.Panel4.Controls.Add(Me.Label34)
        Me.Panel4.Controls.Add(Me.Ppkey_indpu)
        Me.Panel4.Controls.Add(Me.Label35)
        Me.Panel4.Controls.Add(Me.id_parpu)
        Me.Panel4.Controls.Add(Me.Label36)
        Me.Panel4.Controls.Add(Me.umis)
        Me.Panel4.Controls.Add(Me.Label37)
        Me.Panel4.Controls.Add(Me.CBtipPar)
        Me.Panel4.Controls.Add(Me.Label38)
        Me.Panel4.Controls.Add(Me.tipo_par)
        Me.Panel4.Controls.Add(Me.Label39)
        Me.Panel4.Controls.Add(Me.CBbounds)
        Me.Panel4.Controls.Add(Me.Label40)
        Me.Panel4.Controls.Add(Me.valore)
        Me.Panel4.Controls.Add(Me.Label41)
        Me.Panel4.Controls.Add(Me.pprof_top)
        Me.Panel4.Controls.Add(Me.Label42)
        Me.Panel4.Controls.Add(Me.pprof_bot)
        Me.Panel4.Controls.Add(Me.Label43)
        Me.Panel4.Controls.Add(Me.pspessore)
        Me.Panel4.Controls.Add(Me.Label44)
        Me.Panel4.Controls.Add(Me.dp_para)
        Me.Panel4.Controls.Add(Me.Label45)
        Me.Panel4.Controls.Add(Me.pquota_slm_top)
        Me.Panel4.Controls.Add(Me.Label46)
        Me.Panel4.Controls.Add(Me.pquota_slm_bot)
        Me.Panel4.Controls.Add(Me.Label47)
        Me.Panel4.Controls.Add(Me.data_par)
        Me.Panel4.Controls.Add(Me.Label48)
        Me.Panel4.Controls.Add(Me.CBattmis)
        Me.Panel4.Controls.Add(Me.Label49)
        Me.Panel4.Controls.Add(Me.attend_mis)
        Me.Panel4.Controls.Add(Me.Label50)
        Me.Panel4.Controls.Add(Me.note_par)
        Me.Panel4.Controls.Add(Me.CBvalore)
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(5, 11)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Chiave"
        '
        'pkey_parpu
        '
        Me.pkey_parpu.Location = New System.Drawing.Point(100, 8)
        Me.pkey_parpu.Name = "pkey_parpu"
        Me.pkey_parpu.ReadOnly = True
        Me.pkey_parpu.Size = New System.Drawing.Size(100, 20)
        Me.pkey_parpu.TabIndex = 44
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(210, 11)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Chiave indagine"
        '
        'Ppkey_indpu
        '
        Me.Ppkey_indpu.Location = New System.Drawing.Point(305, 8)
        Me.Ppkey_indpu.Name = "Ppkey_indpu"
        Me.Ppkey_indpu.ReadOnly = True
        Me.Ppkey_indpu.Size = New System.Drawing.Size(100, 20)
        Me.Ppkey_indpu.TabIndex = 45
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(415, 11)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "ID parametro"
        '
        'id_parpu
        '
        Me.id_parpu.Location = New System.Drawing.Point(510, 8)
        Me.id_parpu.Name = "id_parpu"
        Me.id_parpu.Size = New System.Drawing.Size(100, 20)
        Me.id_parpu.TabIndex = 46
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(620, 11)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Unità di misura"
        '
        'umis
        '
        Me.umis.Location = New System.Drawing.Point(715, 8)
        Me.umis.Name = "umis"
        Me.umis.ReadOnly = True
        Me.umis.Size = New System.Drawing.Size(100, 20)
        Me.umis.TabIndex = 47
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(5, 38)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Parametro"
        '
        'CBtipPar
        '
        Me.CBtipPar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBtipPar.FormattingEnabled = True
        Me.CBtipPar.Location = New System.Drawing.Point(100, 35)
        Me.CBtipPar.Name = "CBtipPar"
        Me.CBtipPar.Size = New System.Drawing.Size(100, 21)
        Me.CBtipPar.TabIndex = 48
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(210, 38)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Cod. parametro"
        '
        'tipo_par
        '
        Me.tipo_par.Location = New System.Drawing.Point(305, 35)
        Me.tipo_par.Name = "tipo_par"
        Me.tipo_par.ReadOnly = True
        Me.tipo_par.Size = New System.Drawing.Size(100, 20)
        Me.tipo_par.TabIndex = 49
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(415, 38)
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "Valore minimo"
        '
        'CBbounds
        '
        Me.CBbounds.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBbounds.Enabled = False
        Me.CBbounds.FormattingEnabled = True
        Me.CBbounds.Location = New System.Drawing.Point(510, 35)
        Me.CBbounds.Name = "CBbounds"
        Me.CBbounds.Size = New System.Drawing.Size(100, 21)
        Me.CBbounds.TabIndex = 50
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(620, 38)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "Valore"
        '
        'valore
        '
        Me.valore.Location = New System.Drawing.Point(715, 35)
        Me.valore.Name = "valore"
        Me.valore.Size = New System.Drawing.Size(100, 20)
        Me.valore.TabIndex = 51
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(5, 65)
        Me.Label41.Name = "Label41"
        Me.Label41.Text = "Prof. top"
        '
        'pprof_top
        '
        Me.pprof_top.Location = New System.Drawing.Point(100, 62)
        Me.pprof_top.Name = "pprof_top"
        Me.pprof_top.Size = New System.Drawing.Size(100, 20)
        Me.pprof_top.TabIndex = 52
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(210, 65)
        Me.Label42.Name = "Label42"
        Me.Label42.Text = "Prof. bottom"
        '
        'pprof_bot
        '
        Me.pprof_bot.Location = New System.Drawing.Point(305, 62)
        Me.pprof_bot.Name = "pprof_bot"
        Me.pprof_bot.Size = New System.Drawing.Size(100, 20)
        Me.pprof_bot.TabIndex = 53
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(415, 65)
        Me.Label43.Name = "Label43"
        Me.Label43.Text = "Spessore"
        '
        'pspessore
        '
        Me.pspessore.Location = New System.Drawing.Point(510, 62)
        Me.pspessore.Name = "pspessore"
        Me.pspessore.Size = New System.Drawing.Size(100, 20)
        Me.pspessore.TabIndex = 54
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(620, 65)
        Me.Label44.Name = "Label44"
        Me.Label44.Text = "Data"
        '
        'dp_para
        '
        Me.dp_para.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dp_para.Location = New System.Drawing.Point(715, 62)
        Me.dp_para.Name = "dp_para"
        Me.dp_para.Size = New System.Drawing.Size(100, 20)
        Me.dp_para.TabIndex = 55
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(5, 92)
        Me.Label45.Name = "Label45"
        Me.Label45.Text = "Quota top"
        '
        'pquota_slm_top
        '
        Me.pquota_slm_top.Location = New System.Drawing.Point(100, 89)
        Me.pquota_slm_top.Name = "pquota_slm_top"
        Me.pquota_slm_top.Size = New System.Drawing.Size(100, 20)
        Me.pquota_slm_top.TabIndex = 56
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(210, 92)
        Me.Label46.Name = "Label46"
        Me.Label46.Text = "Quota bottom"
        '
        'pquota_slm_bot
        '
        Me.pquota_slm_bot.Location = New System.Drawing.Point(305, 89)
        Me.pquota_slm_bot.Name = "pquota_slm_bot"
        Me.pquota_slm_bot.Size = New System.Drawing.Size(100, 20)
        Me.pquota_slm_bot.TabIndex = 57
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(415, 92)
        Me.Label47.Name = "Label47"
        Me.Label47.Text = "Data (testo)"
        '
        'data_par
        '
        Me.data_par.Location = New System.Drawing.Point(510, 89)
        Me.data_par.Name = "data_par"
        Me.data_par.ReadOnly = True
        Me.data_par.Size = New System.Drawing.Size(100, 20)
        Me.data_par.TabIndex = 58
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(620, 92)
        Me.Label48.Name = "Label48"
        Me.Label48.Text = "Attendibilità"
        '
        'CBattmis
        '
        Me.CBattmis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBattmis.FormattingEnabled = True
        Me.CBattmis.Location = New System.Drawing.Point(715, 89)
        Me.CBattmis.Name = "CBattmis"
        Me.CBattmis.Size = New System.Drawing.Size(100, 21)
        Me.CBattmis.TabIndex = 59
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(5, 119)
        Me.Label49.Name = "Label49"
        Me.Label49.Text = "Cod. attend."
        '
        'attend_mis
        '
        Me.attend_mis.Location = New System.Drawing.Point(100, 116)
        Me.attend_mis.Name = "attend_mis"
        Me.attend_mis.ReadOnly = True
        Me.attend_mis.Size = New System.Drawing.Size(100, 20)
        Me.attend_mis.TabIndex = 60
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(210, 119)
        Me.Label50.Name = "Label50"
        Me.Label50.Text = "Note"
        '
        'note_par
        '
        Me.note_par.Location = New System.Drawing.Point(305, 116)
        Me.note_par.Name = "note_par"
        Me.note_par.Size = New System.Drawing.Size(100, 20)
        Me.note_par.TabIndex = 61
        '
        'CBvalore
        '
        Me.CBvalore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBvalore.FormattingEnabled = True
        Me.CBvalore.Location = New System.Drawing.Point(715, 35)
        Me.CBvalore.Name = "CBvalore"
        Me.CBvalore.Size = New System.Drawing.Size(100, 21)
        Me.CBvalore.TabIndex = 62
        Me.CBvalore.Visible = False
        '
        'Panel9
        '
        Me.Panel9.Location = New System.Drawing.Point(170, 550)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(830, 40)
        Me.Panel9.TabIndex = 63
        Me.Panel9.Visible = False
        Me.Panel9.Controls.Add(Me.Label66)
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(10, 10)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(200, 13)
        Me.Label66.TabIndex = 64
        Me.Label66.Text = "Parametri misurati in campagne ripetute"
        Me.Label66.Visible = False
        '
        'Con_L
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1010, 600)
        Me.Controls.Add(Me.LBsiti)
        Me.Controls.Add(Me.BTTnuovo_sito)
        Me.Controls.Add(Me.BTTsalva_sito)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LBinda)
        Me.Controls.Add(Me.BTTnuovo_inda)
        Me.Controls.Add(Me.BTTsalva_inda)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.LBpara)
        Me.Controls.Add(Me.BTTnuovo_para)
        Me.Controls.Add(Me.BTTsalva_para)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel9)
        Me.Name = "Con_L"
        Me.Text = "Siti lineari"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LBsiti As System.Windows.Forms.ListBox
    Friend WithEvents BTTnuovo_sito As System.Windows.Forms.Button
    Friend WithEvents BTTsalva_sito As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pkey_spu As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents id_spu As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ubicazione_prov As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ubicazione_com As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dp_siti As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents data_sito As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents coord_x As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents coord_y As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents quota_slm As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CBmodcoor As SoftMS.ComboLista
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents bcoord_x As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents bcoord_y As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents bquota_slm As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents mod_identcoord As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents desc_modcoord As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents note_sito As System.Windows.Forms.TextBox
    Friend WithEvents LBinda As System.Windows.Forms.ListBox
    Friend WithEvents BTTnuovo_inda As System.Windows.Forms.Button
    Friend WithEvents BTTsalva_inda As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents pkey_indpu As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Ipkey_spu As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents id_indpu As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents id_indpuex As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CBclaInd As SoftMS.ComboLista
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents classe_ind As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents CBtipInd As SoftMS.ComboLista
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents tipo_ind As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents arch_ex As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents doc_pag As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents dp_inda As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents data_ind As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents doc_ind As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents note_ind As System.Windows.Forms.TextBox
    Friend WithEvents LBpara As System.Windows.Forms.ListBox
    Friend WithEvents BTTnuovo_para As System.Windows.Forms.Button
    Friend WithEvents BTTsalva_para As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents pkey_parpu As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Ppkey_indpu As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents id_parpu As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents umis As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents CBtipPar As SoftMS.ComboLista
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents tipo_par As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents CBbounds As SoftMS.ComboLista
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents valore As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents pprof_top As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents pprof_bot As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents pspessore As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents dp_para As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents pquota_slm_top As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents pquota_slm_bot As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents data_par As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents CBattmis As SoftMS.ComboLista
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents attend_mis As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents note_par As System.Windows.Forms.TextBox
    Friend WithEvents CBvalore As SoftMS.ComboLista
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label66 As System.Windows.Forms.Label
End Class

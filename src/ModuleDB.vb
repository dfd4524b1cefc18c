' Moves records of sites, investigations, parameters and curves between a Jet .mdb file and the
' boxes, lists and combos of Con_P or Con_L, with myPL choosing point ("P") or linear ("L")
' tables. OpenDB builds myconn and myobjconn from currdb; seleDB runs single queries into the one
' shared reader myobjreader, while the set_* and caricaCB* loaders fill adapters and datasets
' through the myconn string. The levels form a chain: set_siti, set_inda, set_para and set_curve
' each read the parent key from a box the previous loader bound, so they must run in that order.
' The first three then call a *_obj routine that maps the bound codes onto combos and date
' pickers. The carica_lista_* routines fill the list boxes, carica_pkey_* propose the next key as
' MAX + 1, and salva_livello writes a level back through its adapter and a command builder.
Imports System.Data.OleDb

Module ModuleDB
    ''' <summary>
    ''' myconn holds the Jet connection string set by OpenDB; the adapters in this module take this
    ''' string rather than myobjconn, so each Fill opens and closes a connection of its own.
    ''' </summary>
    Public mypath, myconn As String
    ''' <summary>
    ''' myobjconn is used by seleDB, OpenDBcheck, verificaDB and SetValCurrDB; seleDB leaves it
    ''' open, so routines that read through seleDB close it themselves when they want it closed.
    ''' </summary>
    Public myobjconn As OleDbConnection
    ''' <summary>
    ''' One reader shared by every seleDB call: each call closes the previous reader, so a caller
    ''' must finish reading one result before it runs the next query.
    ''' </summary>
    Public myobjreader As OleDbDataReader
    Public mycmd1 As New OleDbCommand
    Public mypath1, myconn1 As String
    Public myobjconn1 As OleDbConnection
    Public myobjreader1 As OleDbDataReader

    'Variabili generali per Datagrid,etc.
    Public ds_gen As DataSet
    ''' <summary>
    ''' ds_gen and da_gen are rebuilt by each combo loader and by carica_lista_curve; a control
    ''' bound earlier keeps the DataTable it was given, so replacing ds_gen does not empty it.
    ''' </summary>
    Public da_gen As OleDbDataAdapter
    Public bs_gen As BindingSource
    Public cmdB_gen As OleDbCommandBuilder
    'datasetsiti contiene il dataset dei siti
    Public ds_siti As DataSet
    ''' <summary>
    ''' The *_siti objects are rebuilt together by set_siti; salva_livello takes such a group
    ''' (binding source, dataset, adapter, builder) to write a level back, and the *_inda, *_para
    ''' and *_curv groups follow the same pattern.
    ''' </summary>
    Public da_siti As OleDbDataAdapter
    Public bs_siti As BindingSource
    Public cmdB_siti As OleDbCommandBuilder
    'daset indagini contiene il dataset delle indagini
    Public ds_inda As DataSet
    Public da_inda As OleDbDataAdapter
    Public bs_inda As BindingSource
    Public cmdB_inda As OleDbCommandBuilder
    'daset parametri contiene il dataset dei parametri
    Public ds_para As DataSet
    Public da_para As OleDbDataAdapter
    Public bs_para As BindingSource
    Public cmdB_para As OleDbCommandBuilder
    'daset curve contiene il dataset delle curve
    Public ds_curv As DataSet
    Public da_curv As OleDbDataAdapter
    Public bs_curv As BindingSource
    Public cmdB_curv As OleDbCommandBuilder

    Public inuller As Integer = 0
    ''' <summary>
    ''' myPL is "P" or "L" and picks both the point or linear tables and the controls of Con_P or
    ''' Con_L; in set_inda, set_para and UnicoTipoPar any value other than "P" takes the linear
    ''' branch.
    ''' </summary>
    Public myPL As String
    ''' <summary>
    ''' mypar and nreca are filled by UnicoTipoPar: nreca counts the parameter codes allowed for the
    ''' current class and type, and mypar holds the last code read, which is the only one when nreca
    ''' is 1; set_parap_obj sets myuni to 1 when it wrote that code into an empty box.
    ''' </summary>
    Public mypar As String
    Public nreca As Integer
    Public myuni As Integer

    ''' <summary>
    ''' File name of the current database in the program's folder; "nd" until one is chosen.
    ''' </summary>
    Public currdb As String = "nd"
    ' ISTAT province and municipality codes of the current database, and their names.
    Public mypro, mycom, mytpro, mytcom As String
    ''' <summary>
    ''' myid receives the next site key, from carica_pkey_spu or from controlla_maxid; the latter
    ''' sets -999 when the key limits are missing or exceeded.
    ''' </summary>
    Public myid As Integer
    ' "Genera" creates the chosen municipality's database, "Seleziona" opens a listed one.
    Public CercaCosa As String
    ' Decimal separators: the one typed by the user and the system's, read by toval.
    Public sepc As String = ","
    Public sepsys As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    ' Tables that the program reads: a database without one of them is old or damaged.
    Private ReadOnly tabelleDB As String() = {"ANA_Comuni", "Limiti", "Metadati", "Sito_Puntuale", "Sito_lineare",
        "Indagini_puntuali", "Indagini_lineari", "Parametri_puntuali", "Parametri_lineari", "Curve", "des_tipo_coor",
        "des_tipo_quota", "DES_classe_indagine", "DES_tipo_indagine", "DES_parametri", "ANA_Parametri",
        "DES_strati_lito", "DES_aff_misura"}

    ''' <summary>
    ''' Sets myconn to the Jet connection string of currdb in the program's folder, and myobjconn to a
    ''' new, closed connection on it.
    ''' </summary>
    Public Sub OpenDB()
        ' Path.Combine puts currdb under Application.StartupPath, so databases are always looked
        ' for in the program's folder.
        myconn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IO.Path.Combine(Application.StartupPath, currdb)
        ' The connection object is only created here; it stays closed until seleDB, OpenDBcheck,
        ' verificaDB or SetValCurrDB opens it.
        myobjconn = New OleDbConnection(myconn)
    End Sub

    ''' <summary>
    ''' Runs the query on myobjconn into myobjreader, opening the connection when it is closed. On
    ''' failure the error is shown and False is returned.
    ''' </summary>
    Public Function seleDB(ByVal myquery As String) As Boolean
        Try
            ' An OleDbConnection serves one open data reader at a time, so the previous result is
            ' closed before a new command runs on the same connection.
            If myobjreader IsNot Nothing Then myobjreader.Close()
            ' The connection is opened only when closed and stays open afterwards, so consecutive
            ' queries reuse it. If OpenDB has not run, myobjconn is Nothing and the resulting
            ' exception lands in the Catch below.
            If myobjconn.State = ConnectionState.Closed Then myobjconn.Open()
            Dim mycmd As New OleDbCommand(myquery, myobjconn)
            myobjreader = mycmd.ExecuteReader()
            Return True
        Catch ex As Exception
            ' Any failure, from a bad query to an unreadable file, reaches the user only as its
            ' message text; the caller learns of it through the False result and must not read
            ' myobjreader then.
            MessageBox.Show(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True when the current database cannot be opened.
    ''' </summary>
    Public Function OpenDBcheck() As Boolean
        ' OpenDB runs first, so even when the check fails myconn and myobjconn already point at
        ' currdb; on success the connection is closed again at once.
        Call OpenDB()
        Try
            myobjconn.Open()
            myobjconn.Close()
            Return False
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' True when the current database lacks one of the tables that the program reads.
    ''' </summary>
    Public Function verificaDB() As Boolean
        ' Starts at False and becomes True at the first failure, whether the connection will not
        ' open or a table cannot be queried; later tables are then not probed.
        verificaDB = False
        Try
            myobjconn.Open()
            For Each tabella As String In tabelleDB
                ' WHERE 1 = 0 returns no rows, so each probe only checks that the table exists and
                ' can be queried, without loading data. Example: a file lacking Curve fails at the
                ' tenth probe and the loop ends there.
                Dim mycmd As New OleDbCommand("SELECT * FROM " & tabella & " WHERE 1 = 0", myobjconn)
                ' Each probe's reader is closed before the next command, since the connection
                ' serves one reader at a time.
                mycmd.ExecuteReader().Close()
            Next
        Catch ex As Exception
            verificaDB = True
        End Try
        ' The connection is closed on both paths; myobjconn must already exist, created by OpenDB
        ' or OpenDBcheck, before this call.
        myobjconn.Close()
    End Function

    ''' <summary>
    ''' Creates the database of municipality mypro/mycom as a copy of the empty template and makes it
    ''' the current one.
    ''' </summary>
    Public Sub GeneraDB()
        ' Example: mypro "012" and mycom "345" give CdI_Tabelle_012345.mdb. currdb changes before
        ' the copy, so if the copy throws, currdb already names the new file.
        currdb = "CdI_Tabelle_" & mypro & mycom & ".mdb"
        ' File.Copy without the overwrite argument throws when the target exists, so an existing
        ' municipality database is not replaced by the template; the exception goes to the caller.
        IO.File.Copy(IO.Path.Combine(Application.StartupPath, "CdI_Tabelle.mdb"), IO.Path.Combine(Application.StartupPath, currdb))
    End Sub

    ''' <summary>
    ''' Sets mytpro and mytcom, the province and municipality names of mypro and mycom.
    ''' </summary>
    Public Sub SetValCurrDB()
        ' currdb must already be set: the names are read from ANA_Comuni of that file.
        Call OpenDB()
        myobjconn.Open()
        Dim mycmd As New OleDbCommand("SELECT Provincia, Comune FROM ANA_Comuni WHERE CodISTATPro = ? AND CodISTATCom = ?", myobjconn)
        ' OleDb parameters are positional: the first ? takes mypro and the second mycom, so the
        ' order of these two calls must match the query text.
        mycmd.Parameters.AddWithValue("?", mypro)
        mycmd.Parameters.AddWithValue("?", mycom)
        myobjreader = mycmd.ExecuteReader()
        ' When no row matches, mytpro and mytcom keep their previous values.
        If myobjreader.Read() Then
            mytpro = myobjreader.GetString(0)
            mytcom = myobjreader.GetString(1)
        End If
        ' myobjreader is left on this reader; seleDB closes it before its next query.
        myobjconn.Close()
    End Sub

    ''' <summary>
    ''' Saves a level: writes the boxes bound to bs, typed or filled by code, into its current row,
    ''' then writes the level's table through its adapter and the command builder cmdB. A box whose
    ''' text does not fit its column, such as an empty number, leaves the column as it is.
    ''' </summary>
    Public Sub salva_livello(ByVal bs As BindingSource, ByVal ds As DataSet, ByVal da As OleDbDataAdapter, ByRef cmdB As OleDbCommandBuilder)
        ' bs.CurrencyManager gives the bindings of every control bound to bs, such as those added
        ' by set_siti, set_inda, set_para and set_curve, so each of them is written in turn.
        For Each b As Binding In bs.CurrencyManager.Bindings
            Try
                b.WriteValue()
            Catch ex As Exception
            End Try
        Next
        ' EndEdit commits the pending edit of the current row to the DataTable; without it
        ' da.Update would not see the changes of a row still being edited.
        bs.EndEdit()
        ' A new OleDbCommandBuilder on da generates the INSERT, UPDATE and DELETE commands from
        ' da's select query when Update runs, which needs that query to return the table's primary
        ' key; it is handed back ByRef so the caller's builder variable holds it.
        cmdB = New OleDbCommandBuilder(da)
        ' The table written is the one named by bs.DataMember, so the DataSet table name passed to
        ' Fill in the set_* loaders must equal the binding's DataMember. Update inserts added
        ' rows, changes edited ones and deletes removed ones.
        da.Update(ds, bs.DataMember)
    End Sub

    ''' <summary>
    ''' The number text with the system's decimal separator written as a comma, as tovaldot expects.
    ''' </summary>
    Public Function una_vir(ByVal mystr As String) As String
        ' Example: with sepsys "." the text "3.7" becomes "3,7", which tovaldot turns back into
        ' "3.7"; with sepsys "," the text is returned unchanged.
        Return Replace(mystr, sepsys, ",")
    End Function

    'subroutine che carica il dataset tabella pertinente al sito (punto o linea)
    'in base alla chiave primaria prikey_spu (visualizza la lista dei siti)
    Public Sub set_siti()
        ' myPL must be "P" or "L": each step below tests the two values separately.
        Dim myquery As String = ""
        inuller = 1
        If myPL = "P" Then myquery = "Select * from Sito_Puntuale"
        If myPL = "L" Then myquery = "Select * from Sito_Lineare"

        'Creo il dataset
        If myPL = "P" Then ds_siti = New DataSet("Sito_puntuale")
        If myPL = "L" Then ds_siti = New DataSet("Sito_lineare")

        ' The adapter gets the connection string, so Fill opens and closes its own connection;
        ' myconn must already be set by OpenDB.
        da_siti = New OleDbDataAdapter(myquery, myconn)

        'Carico il dattaset con il sostantivo appropriato al tipo di oggetto che sto trattando
        If myPL = "P" Then da_siti.Fill(ds_siti, "Sito_puntuale")
        If myPL = "L" Then da_siti.Fill(ds_siti, "Sito_lineare")

        bs_siti = New BindingSource
        bs_siti.DataSource = ds_siti

        If myPL = "P" Then
            bs_siti.DataMember = "Sito_puntuale"
        End If
        If myPL = "L" Then
            bs_siti.DataMember = "Sito_lineare"
        End If

        'Assegno le colonne e le tabelle ai controlli che visualizzano le informazioni estratte
        If myPL = "P" Then
            Con_P.pkey_spu.DataBindings.Clear()
            Con_P.ubicazione_prov.DataBindings.Clear()
            Con_P.ubicazione_com.DataBindings.Clear()
            Con_P.id_spu.DataBindings.Clear()
            Con_P.indirizzo.DataBindings.Clear()
            Con_P.coord_x.DataBindings.Clear()
            Con_P.coord_y.DataBindings.Clear()
            Con_P.mod_identcoord.DataBindings.Clear()
            Con_P.desc_modcoord.DataBindings.Clear()
            Con_P.quota_slm.DataBindings.Clear()
            Con_P.modo_quota.DataBindings.Clear()
            Con_P.data_sito.DataBindings.Clear()
            Con_P.note_sito.DataBindings.Clear()

            Con_P.pkey_spu.DataBindings.Add("text", bs_siti, "pkey_spu")
            Con_P.ubicazione_prov.DataBindings.Add("text", bs_siti, "ubicazione_prov")
            Con_P.ubicazione_com.DataBindings.Add("text", bs_siti, "ubicazione_com")
            Con_P.id_spu.DataBindings.Add("text", bs_siti, "id_spu")
            Con_P.indirizzo.DataBindings.Add("text", bs_siti, "indirizzo")
            Con_P.coord_x.DataBindings.Add("text", bs_siti, "coord_x")
            Con_P.coord_y.DataBindings.Add("text", bs_siti, "coord_y")
            Con_P.mod_identcoord.DataBindings.Add("text", bs_siti, "mod_identcoord")
            Con_P.desc_modcoord.DataBindings.Add("text", bs_siti, "desc_modcoord")
            Con_P.quota_slm.DataBindings.Add("text", bs_siti, "quota_slm")
            Con_P.modo_quota.DataBindings.Add("text", bs_siti, "modo_quota")
            Con_P.data_sito.DataBindings.Add("text", bs_siti, "data_sito")
            Con_P.note_sito.DataBindings.Add("text", bs_siti, "note_sito")
        ElseIf myPL = "L" Then
            Con_L.pkey_spu.DataBindings.Clear()
            Con_L.ubicazione_prov.DataBindings.Clear()
            Con_L.ubicazione_com.DataBindings.Clear()
            Con_L.id_spu.DataBindings.Clear()
            Con_L.coord_x.DataBindings.Clear()
            Con_L.coord_y.DataBindings.Clear()
            Con_L.bcoord_x.DataBindings.Clear()
            Con_L.bcoord_y.DataBindings.Clear()
            Con_L.mod_identcoord.DataBindings.Clear()
            Con_L.desc_modcoord.DataBindings.Clear()
            Con_L.quota_slm.DataBindings.Clear()
            Con_L.bquota_slm.DataBindings.Clear()
            Con_L.data_sito.DataBindings.Clear()
            Con_L.note_sito.DataBindings.Clear()

            ' Con_L reuses the point-named boxes: its pkey_spu box holds the line key pkey_sln,
            ' and set_inda and carica_lista_inda later read the line key from it.
            Con_L.pkey_spu.DataBindings.Add("text", bs_siti, "pkey_sln")
            Con_L.ubicazione_prov.DataBindings.Add("text", bs_siti, "ubicazione_prov")
            Con_L.ubicazione_com.DataBindings.Add("text", bs_siti, "ubicazione_com")
            Con_L.id_spu.DataBindings.Add("text", bs_siti, "id_sln")
            Con_L.coord_x.DataBindings.Add("text", bs_siti, "acoord_x")
            Con_L.coord_y.DataBindings.Add("text", bs_siti, "acoord_y")
            Con_L.bcoord_x.DataBindings.Add("text", bs_siti, "bcoord_x")
            Con_L.bcoord_y.DataBindings.Add("text", bs_siti, "bcoord_y")
            Con_L.mod_identcoord.DataBindings.Add("text", bs_siti, "mod_identcoord")
            Con_L.desc_modcoord.DataBindings.Add("text", bs_siti, "desc_modcoord")
            Con_L.quota_slm.DataBindings.Add("text", bs_siti, "aquota")
            Con_L.bquota_slm.DataBindings.Add("text", bs_siti, "bquota")
            Con_L.data_sito.DataBindings.Add("text", bs_siti, "data_sito")
            Con_L.note_sito.DataBindings.Add("text", bs_siti, "note_sito")
        End If

        ' MoveFirst makes the first site current, then set_sitip_obj maps the just-bound boxes
        ' onto the combos and date picker; it reads the boxes' text, so it must come after the
        ' bindings.
        bs_siti.MoveFirst()
        set_sitip_obj()
    End Sub

    'subroutine che carica il dataset tabella pertinente all'indagine (punto o linea)
    'in base alla chiave primaria pkey_indpu (visualizza la lista delle indagini)
    Public Sub set_inda()
        Dim myquery, datamember As String
        Dim chiaveval As Integer
        inuller = 1

        If myPL = "P" Then
            myquery = "Select * from Indagini_puntuali WHERE pkey_spu = ?"
            ' The site key is read from the box set_siti bound, so set_inda must follow set_siti;
            ' chiave turns an empty box into 0, and " 5" written by Str in carica_pkey_spu is
            ' trimmed to 5.
            chiaveval = chiave(Con_P.pkey_spu.Text, 0)
            datamember = "Indagini_puntuali"
        Else
            myquery = "Select * from Indagini_lineari WHERE pkey_sln = ?"
            chiaveval = chiave(Con_L.pkey_spu.Text, 0)
            datamember = "Indagini_lineari"
        End If

        'Creo il dataset
        ds_inda = New DataSet(datamember)
        da_inda = New OleDbDataAdapter(myquery, myconn)
        ' The single positional parameter fills the ? of the query with chiaveval.
        da_inda.SelectCommand.Parameters.AddWithValue("?", chiaveval)
        da_inda.Fill(ds_inda, datamember)
        bs_inda = New BindingSource
        bs_inda.DataSource = ds_inda
        bs_inda.DataMember = datamember

        ' Boxes are blanked before rebinding so that no value of the previous investigation is
        ' left in them when the filtered list is empty.
        If myPL = "P" Then
            Con_P.Ipkey_spu.Text = ""
            Con_P.pkey_indpu.Text = ""
            Con_P.classe_ind.Text = ""
            Con_P.id_indpu.Text = ""
            Con_P.tipo_ind.Text = ""
            Con_P.id_indpuex.Text = ""
            Con_P.arch_ex.Text = ""
            Con_P.note_ind.Text = ""
            Con_P.prof_top.Text = ""
            Con_P.prof_bot.Text = ""
            Con_P.spessore.Text = ""
            Con_P.quota_slm_top.Text = ""
            Con_P.quota_slm_bot.Text = ""
            Con_P.data_ind.Text = ""
            Con_P.doc_pag.Text = ""
            Con_P.doc_ind.Text = ""

            Con_P.Ipkey_spu.DataBindings.Clear()
            Con_P.pkey_indpu.DataBindings.Clear()
            Con_P.classe_ind.DataBindings.Clear()
            Con_P.id_indpu.DataBindings.Clear()
            Con_P.tipo_ind.DataBindings.Clear()
            Con_P.id_indpuex.DataBindings.Clear()
            Con_P.arch_ex.DataBindings.Clear()
            Con_P.note_ind.DataBindings.Clear()
            Con_P.prof_top.DataBindings.Clear()
            Con_P.prof_bot.DataBindings.Clear()
            Con_P.spessore.DataBindings.Clear()
            Con_P.quota_slm_top.DataBindings.Clear()
            Con_P.quota_slm_bot.DataBindings.Clear()
            Con_P.data_ind.DataBindings.Clear()
            Con_P.doc_pag.DataBindings.Clear()
            Con_P.doc_ind.DataBindings.Clear()

            ' Ipkey_spu shows the row's link to its parent site; carica_pkey_indpu fills it from
            ' pkey_spu for a new investigation.
            Con_P.Ipkey_spu.DataBindings.Add("text", bs_inda, "pkey_spu")
            Con_P.pkey_indpu.DataBindings.Add("text", bs_inda, "pkey_indpu")
            Con_P.classe_ind.DataBindings.Add("text", bs_inda, "classe_ind")
            Con_P.tipo_ind.DataBindings.Add("text", bs_inda, "tipo_ind")
            Con_P.id_indpu.DataBindings.Add("text", bs_inda, "id_indpu")
            Con_P.id_indpuex.DataBindings.Add("text", bs_inda, "id_indpuex")
            Con_P.arch_ex.DataBindings.Add("text", bs_inda, "arch_ex")
            Con_P.note_ind.DataBindings.Add("text", bs_inda, "note_ind")
            Con_P.prof_top.DataBindings.Add("text", bs_inda, "prof_top")
            Con_P.prof_bot.DataBindings.Add("text", bs_inda, "prof_bot")
            Con_P.spessore.DataBindings.Add("text", bs_inda, "spessore")
            Con_P.quota_slm_top.DataBindings.Add("text", bs_inda, "quota_slm_top")
            Con_P.quota_slm_bot.DataBindings.Add("text", bs_inda, "quota_slm_bot")
            Con_P.data_ind.DataBindings.Add("text", bs_inda, "data_ind")
            Con_P.doc_pag.DataBindings.Add("text", bs_inda, "doc_pag")
            Con_P.doc_ind.DataBindings.Add("text", bs_inda, "doc_ind")
        ElseIf myPL = "L" Then
            Con_L.Ipkey_spu.Text = ""
            Con_L.pkey_indpu.Text = ""
            Con_L.classe_ind.Text = ""
            Con_L.id_indpu.Text = ""
            Con_L.tipo_ind.Text = ""
            Con_L.id_indpuex.Text = ""
            Con_L.arch_ex.Text = ""
            Con_L.note_ind.Text = ""
            Con_L.data_ind.Text = ""
            Con_L.doc_pag.Text = ""
            Con_L.doc_ind.Text = ""

            Con_L.Ipkey_spu.DataBindings.Clear()
            Con_L.pkey_indpu.DataBindings.Clear()
            Con_L.classe_ind.DataBindings.Clear()
            Con_L.id_indpu.DataBindings.Clear()
            Con_L.tipo_ind.DataBindings.Clear()
            Con_L.id_indpuex.DataBindings.Clear()
            Con_L.arch_ex.DataBindings.Clear()
            Con_L.note_ind.DataBindings.Clear()
            Con_L.data_ind.DataBindings.Clear()
            Con_L.doc_pag.DataBindings.Clear()
            Con_L.doc_ind.DataBindings.Clear()

            Con_L.Ipkey_spu.DataBindings.Add("text", bs_inda, "pkey_sln")
            Con_L.pkey_indpu.DataBindings.Add("text", bs_inda, "pkey_indln")
            Con_L.classe_ind.DataBindings.Add("text", bs_inda, "classe_ind")
            Con_L.tipo_ind.DataBindings.Add("text", bs_inda, "tipo_ind")
            Con_L.id_indpu.DataBindings.Add("text", bs_inda, "id_indln")
            Con_L.id_indpuex.DataBindings.Add("text", bs_inda, "id_indlnex")
            Con_L.arch_ex.DataBindings.Add("text", bs_inda, "arch_ex")
            Con_L.note_ind.DataBindings.Add("text", bs_inda, "note_indln")
            Con_L.data_ind.DataBindings.Add("text", bs_inda, "data_ind")
            Con_L.doc_pag.DataBindings.Add("text", bs_inda, "doc_pag")
            Con_L.doc_ind.DataBindings.Add("text", bs_inda, "doc_ind")
        End If

        ' set_indap_obj then maps the bound class and type codes onto the combos and reloads the
        ' type and parameter lists for them.
        bs_inda.MoveFirst()
        set_indap_obj()
    End Sub

    'subroutine che carica il dataset tabella pertinente al parametro (punto o linea)
    'in base alla chiave primaria pkey_parpu (visualizza la lista dei parametri)
    Public Sub set_para()
        Dim myquery, datamember As String
        Dim chiaveval As Integer
        inuller = 1

        If myPL = "P" Then
            myquery = "Select * from Parametri_puntuali WHERE pkey_indpu = ?"
            ' Reads the investigation key from the box set_inda bound, so set_para must follow
            ' set_inda; an empty box gives 0.
            chiaveval = chiave(Con_P.pkey_indpu.Text, 0)
            datamember = "Parametri_puntuali"
        Else
            myquery = "Select * from Parametri_lineari WHERE pkey_indln = ?"
            chiaveval = chiave(Con_L.pkey_indpu.Text, 0)
            datamember = "Parametri_lineari"
        End If

        'Creo il dataset
        ds_para = New DataSet(datamember)
        da_para = New OleDbDataAdapter(myquery, myconn)
        da_para.SelectCommand.Parameters.AddWithValue("?", chiaveval)
        da_para.Fill(ds_para, datamember)
        bs_para = New BindingSource
        bs_para.DataSource = ds_para
        bs_para.DataMember = datamember

        inuller = 1

        If myPL = "P" Then
            Con_P.Ppkey_indpu.Text = ""
            Con_P.pkey_parpu.Text = ""
            Con_P.tipo_par.Text = ""
            Con_P.id_parpu.Text = ""
            Con_P.pprof_top.Text = ""
            Con_P.pprof_bot.Text = ""
            Con_P.pspessore.Text = ""
            Con_P.pquota_slm_top.Text = ""
            Con_P.pquota_slm_bot.Text = ""
            Con_P.valore.Text = ""
            Con_P.attend_mis.Text = ""
            Con_P.tab_curve.Text = ""
            Con_P.note_par.Text = ""
            Con_P.data_par.Text = ""

            Con_P.Ppkey_indpu.DataBindings.Clear()
            Con_P.pkey_parpu.DataBindings.Clear()
            Con_P.tipo_par.DataBindings.Clear()
            Con_P.id_parpu.DataBindings.Clear()
            Con_P.pprof_top.DataBindings.Clear()
            Con_P.pprof_bot.DataBindings.Clear()
            Con_P.pspessore.DataBindings.Clear()
            Con_P.pquota_slm_top.DataBindings.Clear()
            Con_P.pquota_slm_bot.DataBindings.Clear()
            Con_P.valore.DataBindings.Clear()
            Con_P.attend_mis.DataBindings.Clear()
            Con_P.tab_curve.DataBindings.Clear()
            Con_P.note_par.DataBindings.Clear()
            Con_P.data_par.DataBindings.Clear()

            Con_P.Ppkey_indpu.DataBindings.Add("text", bs_para, "pkey_indpu")
            Con_P.pkey_parpu.DataBindings.Add("text", bs_para, "pkey_parpu")
            ' The point column is tipo_parpu and the line column tipo_parln; both land in the
            ' tipo_par box that set_parap_obj, UnicoTipoPar and u_mis read.
            Con_P.tipo_par.DataBindings.Add("text", bs_para, "tipo_parpu")
            Con_P.id_parpu.DataBindings.Add("text", bs_para, "id_parpu")
            Con_P.pprof_top.DataBindings.Add("text", bs_para, "prof_top")
            Con_P.pprof_bot.DataBindings.Add("text", bs_para, "prof_bot")
            Con_P.pspessore.DataBindings.Add("text", bs_para, "spessore")
            Con_P.pquota_slm_top.DataBindings.Add("text", bs_para, "quota_slm_top")
            Con_P.pquota_slm_bot.DataBindings.Add("text", bs_para, "quota_slm_bot")
            Con_P.valore.DataBindings.Add("text", bs_para, "valore")
            Con_P.attend_mis.DataBindings.Add("text", bs_para, "attend_mis")
            ' tab_curve is bound only on the point level; curves are handled in this module only
            ' through Con_P.
            Con_P.tab_curve.DataBindings.Add("text", bs_para, "tab_curve")
            Con_P.note_par.DataBindings.Add("text", bs_para, "note_par")
            Con_P.data_par.DataBindings.Add("text", bs_para, "data_par")
        ElseIf myPL = "L" Then
            Con_L.Ppkey_indpu.Text = ""
            Con_L.pkey_parpu.Text = ""
            Con_L.tipo_par.Text = ""
            Con_L.id_parpu.Text = ""
            Con_L.pprof_top.Text = ""
            Con_L.pprof_bot.Text = ""
            Con_L.pspessore.Text = ""
            Con_L.pquota_slm_top.Text = ""
            Con_L.pquota_slm_bot.Text = ""
            Con_L.valore.Text = ""
            Con_L.attend_mis.Text = ""
            Con_L.note_par.Text = ""
            Con_L.data_par.Text = ""

            Con_L.Ppkey_indpu.DataBindings.Clear()
            Con_L.pkey_parpu.DataBindings.Clear()
            Con_L.tipo_par.DataBindings.Clear()
            Con_L.id_parpu.DataBindings.Clear()
            Con_L.pprof_top.DataBindings.Clear()
            Con_L.pprof_bot.DataBindings.Clear()
            Con_L.pspessore.DataBindings.Clear()
            Con_L.pquota_slm_top.DataBindings.Clear()
            Con_L.pquota_slm_bot.DataBindings.Clear()
            Con_L.valore.DataBindings.Clear()
            Con_L.attend_mis.DataBindings.Clear()
            Con_L.note_par.DataBindings.Clear()
            Con_L.data_par.DataBindings.Clear()

            Con_L.Ppkey_indpu.DataBindings.Add("text", bs_para, "pkey_indln")
            Con_L.pkey_parpu.DataBindings.Add("text", bs_para, "pkey_parln")
            Con_L.tipo_par.DataBindings.Add("text", bs_para, "tipo_parln")
            Con_L.id_parpu.DataBindings.Add("text", bs_para, "id_parln")
            Con_L.pprof_top.DataBindings.Add("text", bs_para, "prof_top")
            Con_L.pprof_bot.DataBindings.Add("text", bs_para, "prof_bot")
            Con_L.pspessore.DataBindings.Add("text", bs_para, "spessore")
            Con_L.pquota_slm_top.DataBindings.Add("text", bs_para, "quota_slm_top")
            Con_L.pquota_slm_bot.DataBindings.Add("text", bs_para, "quota_slm_bot")
            Con_L.valore.DataBindings.Add("text", bs_para, "valore")
            Con_L.attend_mis.DataBindings.Add("text", bs_para, "attend_mis")
            Con_L.note_par.DataBindings.Add("text", bs_para, "note_par")
            Con_L.data_par.DataBindings.Add("text", bs_para, "data_par")
        End If

        ' set_parap_obj then picks the parameter type, value combo and measure category from the
        ' bound codes.
        bs_para.MoveFirst()
        set_parap_obj()
    End Sub

    'subroutine che carica il dataset tabella pertinente alla curva (punto)
    'in base alla chiave primaria pkey_curve (visualizza la lista delle curve)
    Public Sub set_curve()
        Dim myquery As String
        inuller = 1

        ' Curves are filtered by the key in Con_P.pkey_parpu, bound by set_para, so set_curve
        ' follows set_para and works on the point level only.
        myquery = "Select * from Curve WHERE pkey_parpu = ?"

        'Creo il dataset
        ds_curv = New DataSet("Curve")
        da_curv = New OleDbDataAdapter(myquery, myconn)
        ' An empty parameter box gives key 0.
        da_curv.SelectCommand.Parameters.AddWithValue("?", chiave(Con_P.pkey_parpu.Text, 0))
        da_curv.Fill(ds_curv, "Curve")
        bs_curv = New BindingSource
        bs_curv.DataSource = ds_curv
        bs_curv.DataMember = "Curve"

        Con_P.pkey_curve.Text = ""
        Con_P.Cpkey_parpu.Text = ""
        Con_P.cond_curve.Text = ""
        Con_P.varx.Text = ""
        Con_P.vary.Text = ""

        Con_P.pkey_curve.DataBindings.Clear()
        Con_P.Cpkey_parpu.DataBindings.Clear()
        Con_P.cond_curve.DataBindings.Clear()
        Con_P.varx.DataBindings.Clear()
        Con_P.vary.DataBindings.Clear()

        Con_P.pkey_curve.DataBindings.Add("text", bs_curv, "pkey_curve")
        Con_P.Cpkey_parpu.DataBindings.Add("text", bs_curv, "pkey_parpu")
        Con_P.cond_curve.DataBindings.Add("text", bs_curv, "cond_curve")
        Con_P.varx.DataBindings.Add("text", bs_curv, "varx")
        Con_P.vary.DataBindings.Add("text", bs_curv, "vary")

        ' No combo mapping follows here, since every curve field is a plain text box.
        bs_curv.MoveFirst()
    End Sub

    Public Sub set_sitip_obj()
        Dim ml As Integer
        inuller = 1

        ' The province and municipality names set by SetValCurrDB go into TextBox2 and TextBox3,
        ' which are not bound, so each site shows the names of the current database.
        If myPL = "P" Then Con_P.TextBox2.Text = mytpro
        If myPL = "P" Then Con_P.TextBox3.Text = mytcom
        If myPL = "L" Then Con_L.TextBox2.Text = mytpro
        If myPL = "L" Then Con_L.TextBox3.Text = mytcom

        ml = -1
        If myPL = "P" Then
            If Con_P.mod_identcoord.Text <> "" Then
                ' Lookup by code: DisplayMember is switched to the code column leg_tipo_coor so
                ' FindStringExact, which ignores case, searches codes; then it goes back to the
                ' description column and the found index is selected. Example: a code on the third
                ' row gives 2, an unknown code gives -1, which clears the selection.
                Con_P.CBmodcoor.DisplayMember = "leg_tipo_coor"
                ml = Con_P.CBmodcoor.FindStringExact(Con_P.mod_identcoord.Text)
                Con_P.CBmodcoor.DisplayMember = "des_tipo_coor"
                Con_P.CBmodcoor.SelectedIndex = ml
                ' The code box is made read-only on both paths, so the user changes the code
                ' through the combo rather than by typing it.
                Con_P.mod_identcoord.ReadOnly = True
            Else
                Con_P.CBmodcoor.Text = ""
                Con_P.mod_identcoord.ReadOnly = True
            End If
            If Con_P.modo_quota.Text <> "" Then
                ' caricaCBmodquo loads des_tipo_quota under the same column names as
                ' des_tipo_coor, which is why this lookup also uses leg_tipo_coor and
                ' des_tipo_coor.
                Con_P.CBmodquo.DisplayMember = "leg_tipo_coor"
                ml = Con_P.CBmodquo.FindStringExact(Con_P.modo_quota.Text)
                Con_P.CBmodquo.DisplayMember = "des_tipo_coor"
                Con_P.CBmodquo.SelectedIndex = ml
                Con_P.modo_quota.ReadOnly = True
            Else
                Con_P.CBmodquo.Text = ""
                Con_P.modo_quota.ReadOnly = True
            End If
            If Con_P.data_sito.Text <> "" Then
                ' The text becomes a Date through Visual Basic's implicit conversion, which reads
                ' it in the current culture; text that is not a date throws here.
                Con_P.dp_siti.Value = Con_P.data_sito.Text
            Else
                ' An empty date shows as 1 January 1900, the same placeholder carica_pkey_spu
                ' writes into data_sito for a new site.
                Con_P.dp_siti.Value = "01/01/1900"
            End If
        ElseIf myPL = "L" Then
            If Con_L.mod_identcoord.Text <> "" Then
                Con_L.CBmodcoor.DisplayMember = "leg_tipo_coor"
                ml = Con_L.CBmodcoor.FindStringExact(Con_L.mod_identcoord.Text)
                Con_L.CBmodcoor.DisplayMember = "des_tipo_coor"
                Con_L.CBmodcoor.SelectedIndex = ml
                Con_L.mod_identcoord.ReadOnly = True
            Else
                Con_L.CBmodcoor.Text = ""
                Con_L.mod_identcoord.ReadOnly = True
            End If

            If Con_L.data_sito.Text <> "" Then
                Con_L.dp_siti.Value = Con_L.data_sito.Text
            Else
                Con_L.dp_siti.Value = "01/01/1900"
            End If
        End If
    End Sub

    Public Sub set_indap_obj()
        inuller = 1
        Dim ml As Integer
        ml = -1
        If myPL = "P" Then
            'inserimento valori classe indagine
            Con_P.CBclaInd.Enabled = True
            If Con_P.classe_ind.Text <> "" Then
                Con_P.CBclaInd.DisplayMember = "id_cla"
                ' Trim drops surrounding spaces from the stored code before the exact match.
                ml = Con_P.CBclaInd.FindStringExact(Trim(Con_P.classe_ind.Text))
                Con_P.CBclaInd.DisplayMember = "des_classe_indagine"
                Con_P.CBclaInd.SelectedIndex = ml
                If ml > -1 Then Con_P.CBclaInd.Enabled = False
            Else
                Con_P.CBclaInd.Text = ""
            End If
            'inserimento valori dipo indagine
            caricaCBtipInd()
            Con_P.CBtipInd.Enabled = True
            If Con_P.tipo_ind.Text <> "" Then
                Con_P.CBtipInd.DisplayMember = "id_tip"
                ml = Con_P.CBtipInd.FindStringExact(Trim(Con_P.tipo_ind.Text))
                Con_P.CBtipInd.DisplayMember = "des_tipo_indagine"
                Con_P.CBtipInd.SelectedIndex = ml
                If ml > -1 Then Con_P.CBtipInd.Enabled = False
            Else
                Con_P.CBtipInd.Text = ""
            End If

            ' Reloads the parameter list filtered by this investigation's class and type, ready
            ' for the parameter level that set_para binds next.
            caricaCBtipPar()

            'inserimento data
            If Con_P.data_ind.Text <> "" Then
                Con_P.dp_inda.Value = Con_P.data_ind.Text
            Else
                Con_P.dp_inda.Value = "01/01/1900"
            End If
        ElseIf myPL = "L" Then
            'inserimento valori classe indagine
            Con_L.CBclaInd.Enabled = True
            If Con_L.classe_ind.Text <> "" Then
                Con_L.CBclaInd.DisplayMember = "id_cla"
                ml = Con_L.CBclaInd.FindStringExact(Trim(Con_L.classe_ind.Text))
                Con_L.CBclaInd.DisplayMember = "des_classe_indagine"
                Con_L.CBclaInd.SelectedIndex = ml
                If ml > -1 Then Con_L.CBclaInd.Enabled = False
            Else
                Con_L.CBclaInd.Text = ""
            End If
            'inserimento valori dipo indagine
            caricaCBtipInd()
            Con_L.CBtipInd.Enabled = True
            If Con_L.tipo_ind.Text <> "" Then
                Con_L.CBtipInd.DisplayMember = "id_tip"
                ml = Con_L.CBtipInd.FindStringExact(Trim(Con_L.tipo_ind.Text))
                Con_L.CBtipInd.DisplayMember = "des_tipo_indagine"
                Con_L.CBtipInd.SelectedIndex = ml
                If ml > -1 Then Con_L.CBtipInd.Enabled = False
            Else
                Con_L.CBtipInd.Text = ""
            End If

            caricaCBtipPar()

            'inserimento data
            If Con_L.data_ind.Text <> "" Then
                Con_L.dp_inda.Value = Con_L.data_ind.Text
            Else
                Con_L.dp_inda.Value = "01/01/1900"
            End If
        End If
    End Sub


    Public Sub set_parap_obj()
        inuller = 1
        myuni = 0
        Dim ml As Integer
        ml = -1
        ' UnicoTipoPar runs first to count the parameter types allowed for the current class and
        ' type into nreca and keep one of them in mypar.
        UnicoTipoPar()
        If myPL = "P" Then
            Con_P.CBtipPar.Enabled = True
            ' When only one parameter type is allowed and the record has none, that type is
            ' written into tipo_par and myuni records it; the lookup below then finds the code and
            ' locks the combo.
            If nreca = 1 And Con_P.tipo_par.Text = "" Then
                Con_P.tipo_par.Text = mypar
                myuni = 1
            End If
            If Con_P.tipo_par.Text <> "" Then
                Con_P.CBtipPar.DisplayMember = "id_par"
                ml = Con_P.CBtipPar.FindStringExact(Trim(Con_P.tipo_par.Text))
                Con_P.CBtipPar.DisplayMember = "descr_par"
                Con_P.CBtipPar.SelectedIndex = ml
                If ml > -1 Then Con_P.CBtipPar.Enabled = False
                ' u_mis looks up the unit of measure of the type now in tipo_par.
                Con_P.umis.Text = u_mis("P")
            Else
                Con_P.CBtipPar.Text = ""
            End If
            ' Types "L" and "LID" take their value from the lithology list: the combo replaces the
            ' free text box, and the stored code in valore is mapped to its description like the
            ' other lookups.
            If Con_P.tipo_par.Text = "L" Or Con_P.tipo_par.Text = "LID" Then
                Con_P.CBvalore.Visible = True
                Con_P.valore.Visible = False
                If Con_P.valore.Text <> "" Then
                    Con_P.CBvalore.DisplayMember = "id_s_lito"
                    ml = Con_P.CBvalore.FindStringExact(Trim(Con_P.valore.Text))
                    Con_P.CBvalore.DisplayMember = "des_s_lito"
                    Con_P.CBvalore.SelectedIndex = ml

                Else
                    Con_P.CBvalore.Text = ""
                End If
            Else
                Con_P.CBvalore.Visible = False
                Con_P.valore.Visible = True
            End If
            ' CBtipPar and CBbounds are bound to the same des_parametri table by caricaCBtipPar,
            ' so the same index selects the same row: CBbounds then shows val_min and holds
            ' val_max as its value, and -1 clears both.
            Con_P.CBbounds.SelectedIndex = Con_P.CBtipPar.SelectedIndex

            'inserimento categoria misura
            If Con_P.attend_mis.Text <> "" Then
                ' Same code-to-description lookup for the measure category, with codes in
                ' id_aff_mis and text in des_aff_mis.
                Con_P.CBattmis.DisplayMember = "id_aff_mis"
                ml = Con_P.CBattmis.FindStringExact(Trim(Con_P.attend_mis.Text))
                Con_P.CBattmis.DisplayMember = "des_aff_mis"
                Con_P.CBattmis.SelectedIndex = ml
            Else
                Con_P.CBattmis.Text = ""
            End If

            If Con_P.data_par.Text <> "" Then
                Con_P.dp_para.Value = Con_P.data_par.Text
            Else
                Con_P.dp_para.Value = "01/01/1900"
            End If
        ElseIf myPL = "L" Then
            Con_L.CBtipPar.Enabled = True
            If nreca = 1 And Con_L.tipo_par.Text = "" Then
                Con_L.tipo_par.Text = mypar
                myuni = 1
            End If
            If Con_L.tipo_par.Text <> "" Then
                Con_L.CBtipPar.DisplayMember = "id_par"
                ml = Con_L.CBtipPar.FindStringExact(Trim(Con_L.tipo_par.Text))
                Con_L.CBtipPar.DisplayMember = "descr_par"
                Con_L.CBtipPar.SelectedIndex = ml
                If ml > -1 Then Con_L.CBtipPar.Enabled = False
                Con_L.umis.Text = u_mis("L")
            Else
                Con_L.CBtipPar.Text = ""
            End If
            If Con_L.tipo_par.Text = "L" Or Con_L.tipo_par.Text = "LID" Then
                Con_L.CBvalore.Visible = True
                Con_L.valore.Visible = False
                If Con_L.valore.Text <> "" Then
                    Con_L.CBvalore.DisplayMember = "id_s_lito"
                    ml = Con_L.CBvalore.FindStringExact(Trim(Con_L.valore.Text))
                    Con_L.CBvalore.DisplayMember = "des_s_lito"
                    Con_L.CBvalore.SelectedIndex = ml

                Else
                    Con_L.CBvalore.Text = ""
                End If
            Else
                Con_L.CBvalore.Visible = False
                Con_L.valore.Visible = True
            End If
            Con_L.CBbounds.SelectedIndex = Con_L.CBtipPar.SelectedIndex

            'inserimento categoria misura
            If Con_L.attend_mis.Text <> "" Then
                Con_L.CBattmis.DisplayMember = "id_aff_mis"
                ml = Con_L.CBattmis.FindStringExact(Trim(Con_L.attend_mis.Text))
                Con_L.CBattmis.DisplayMember = "des_aff_mis"
                Con_L.CBattmis.SelectedIndex = ml
            Else
                Con_L.CBattmis.Text = ""
            End If

            If Con_L.data_par.Text <> "" Then
                Con_L.dp_para.Value = Con_L.data_par.Text
            Else
                Con_L.dp_para.Value = "01/01/1900"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills LBsiti with the identifiers of every site of the current kind, sorted, and selects the
    ''' current site's identifier when it is found.
    ''' </summary>
    Public Sub carica_lista_siti(ByVal nrec As Integer)
        Dim myquery As String = ""
        Dim mylocind As Integer
        Dim arr As New List(Of String)

        If myPL = "P" Then myquery = "SELECT ID_SPU FROM Sito_Puntuale"
        If myPL = "L" Then myquery = "SELECT ID_Sln FROM Sito_lineare"
        inuller = 1
        ' seleDB leaves myobjconn open after this read.
        If seleDB(myquery) Then
            While myobjreader.Read()
                arr.Add(myobjreader.GetValue(0))
            End While
            ' List(Of String).Sort compares whole strings, not numbers: identifiers built as mypro
            ' & mycom & "P" & n put "012345P10" before "012345P2".
            arr.Sort()


        End If

        If myPL = "P" Then
            ' Setting DataSource to Nothing first detaches the previous list before the new one is
            ' bound.
            Con_P.LBsiti.DataSource = Nothing
            Con_P.LBsiti.DataSource = arr
            nrec = Con_P.LBsiti.Items.Count

            ' Reads as (Text = "") = False, that is, true when the box is not empty;
            ' FindStringExact ignores case and gives -1 when the identifier is absent.
            If Con_P.id_spu.Text = "" = False Then
                mylocind = Con_P.LBsiti.FindStringExact(Trim(Con_P.id_spu.Text)) ' cerca la posizione nella lista
            Else
                mylocind = -1
            End If
            If mylocind > 0 Then Con_P.LBsiti.SetSelected(mylocind, True) 'posiziona il puntatore della lista 

            ' When the query fails arr stays empty, so the list is cleared and the panel disabled
            ' just as for a database with no sites.
            If nrec = 0 Then
                Con_P.Panel1.Enabled = False ' disabilita il pannello se non ci sono record
            End If
        ElseIf myPL = "L" Then
            Con_L.LBsiti.DataSource = Nothing
            Con_L.LBsiti.DataSource = arr
            nrec = Con_L.LBsiti.Items.Count

            If Con_L.id_spu.Text = "" = False Then
                mylocind = Con_L.LBsiti.FindStringExact(Trim(Con_L.id_spu.Text)) ' cerca la posizione nella lista
            Else
                mylocind = -1
            End If
            If mylocind > 0 Then Con_L.LBsiti.SetSelected(mylocind, True) 'posiziona il puntatore della lista 

            If nrec = 0 Then
                Con_L.Panel1.Enabled = False ' disabilita il pannello se non ci sono record
            End If
        End If

    End Sub

    Public Sub carica_lista_inda(ByVal nrec As Integer)
        Dim arr As New List(Of String)
        Dim myquery As String = ""
        Dim mylocind As Integer
        inuller = 1

        If myPL = "P" Then
            ' Filters by the site key in the bound box; chiave gives -1 for an empty box, so with
            ' no current site only rows whose key is -1 would be listed. The Integer from chiave
            ' enters the SQL text as digits.
            myquery = "SELECT ID_INDPU FROM Indagini_Puntuali WHERE pkey_spu = " & chiave(Con_P.pkey_spu.Text, -1)
        ElseIf myPL = "L" Then
            myquery = "SELECT ID_INDln FROM Indagini_lineari WHERE pkey_sln = " & chiave(Con_L.pkey_spu.Text, -1)
        End If
        If seleDB(myquery) Then
            While myobjreader.Read
                arr.Add(myobjreader.GetValue(0))
            End While
            arr.Sort()
        End If

        If myPL = "P" Then
            Con_P.LBinda.DataSource = Nothing
            Con_P.LBinda.DataSource = arr
            nrec = Con_P.LBinda.Items.Count

            If Con_P.id_indpu.Text = "" = False Then
                mylocind = Con_P.LBinda.FindStringExact(Trim(Con_P.id_indpu.Text)) ' cerca la posizione nella lista
            Else
                mylocind = -1
            End If
            If mylocind > 0 Then Con_P.LBinda.SetSelected(mylocind, True) 'posiziona il puntatore della lista 

            If nrec = 0 Then
                Con_P.Panel3.Enabled = False ' disabilita il pannello se non ci sono record
            End If
        ElseIf myPL = "L" Then
            Con_L.LBinda.DataSource = Nothing
            Con_L.LBinda.DataSource = arr
            nrec = Con_L.LBinda.Items.Count
            If Con_L.id_indpu.Text = "" = False Then
                mylocind = Con_L.LBinda.FindStringExact(Trim(Con_L.id_indpu.Text)) ' cerca la posizione nella lista
            Else
                mylocind = -1
            End If
            If mylocind > 0 Then Con_L.LBinda.SetSelected(mylocind, True) 'posiziona il puntatore della lista 

            If nrec = 0 Then
                Con_L.Panel3.Enabled = False ' disabilita il pannello se non ci sono record
            End If
        End If

    End Sub

    Public Sub carica_lista_para(ByVal nrec As Integer)
        Dim arr As New List(Of String)
        Dim myquery As String = ""
        Dim mylocind As Integer
        inuller = 1

        If myPL = "P" Then
            myquery = "SELECT ID_PARPU FROM Parametri_Puntuali WHERE pkey_indpu = " & chiave(Con_P.pkey_indpu.Text, -1)
        ElseIf myPL = "L" Then
            myquery = "SELECT ID_PARln FROM Parametri_lineari WHERE pkey_indln = " & chiave(Con_L.pkey_indpu.Text, -1)
        End If

        If seleDB(myquery) Then
            ' HasRows skips an empty result; null identifiers are skipped because a DBNull cannot
            ' be converted to a list string, and a read error is shown instead of ending the
            ' routine.
            If myobjreader.HasRows Then
                Try
                    While myobjreader.Read
                        If Not IsDBNull(myobjreader.GetValue(0)) Then arr.Add(myobjreader.GetValue(0))
                    End While
                    arr.Sort()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If

        If myPL = "P" Then
            Con_P.LBpara.DataSource = Nothing
            Con_P.LBpara.DataSource = arr
            nrec = Con_P.LBpara.Items.Count

            If Con_P.id_parpu.Text = "" = False Then
                mylocind = Con_P.LBpara.FindStringExact(Trim(Con_P.id_parpu.Text)) ' cerca la posizione nella lista
            Else
                mylocind = -1
            End If
            If mylocind > 0 Then Con_P.LBpara.SetSelected(mylocind, True) 'posiziona il puntatore della lista 

            If nrec = 0 Then
                Con_P.Panel4.Enabled = False ' disabilita il pannello se non ci sono record
            End If
        ElseIf myPL = "L" Then
            Con_L.LBpara.DataSource = Nothing
            Con_L.LBpara.DataSource = arr
            nrec = Con_L.LBpara.Items.Count

            If Con_L.id_parpu.Text = "" = False Then
                mylocind = Con_L.LBpara.FindStringExact(Trim(Con_L.id_parpu.Text)) ' cerca la posizione nella lista
            Else
                mylocind = -1
            End If
            If mylocind > 0 Then Con_L.LBpara.SetSelected(mylocind, True) 'posiziona il puntatore della lista 

            If nrec = 0 Then
                Con_L.Panel4.Enabled = False ' disabilita il pannello se non ci sono record
            End If
        End If
    End Sub

    Public Sub carica_lista_curve(ByVal nrec As Integer)
        Dim myquery As String
        Dim mylocind As Integer

        ' Unlike the other lists, the curve list is bound to a DataTable, and no sort is applied
        ' to it here.
        myquery = "SELECT pkey_curve FROM curve WHERE pkey_parpu = ?"

        inuller = 1
        ds_gen = New DataSet("lis_curve")    ' crea un nuovo data set
        da_gen = New OleDbDataAdapter(myquery, myconn)  ' riempie il dataset con la request
        ' An empty parameter box gives -1.
        da_gen.SelectCommand.Parameters.AddWithValue("?", chiave(Con_P.pkey_parpu.Text, -1))
        da_gen.Fill(ds_gen, "lis_curve")  ' riempie il dataset
        ' Display and value are both pkey_curve, so FindStringExact below searches the key text.
        Con_P.LBCurve.DataSource = ds_gen.Tables("lis_curve") 'riempie la listbox
        Con_P.LBCurve.DisplayMember = "pkey_curve"
        Con_P.LBCurve.ValueMember = "pkey_curve"

        nrec = Con_P.LBCurve.Items.Count 'memorizza il numero totale dei record

        If Con_P.pkey_curve.Text = "" = False Then
            mylocind = Con_P.LBCurve.FindStringExact(Trim(Con_P.pkey_curve.Text)) ' cerca la posizione nella lista
        Else
            mylocind = -1
        End If
        If mylocind > 0 Then Con_P.LBCurve.SetSelected(mylocind, True) 'posiziona il puntatore della lista 

        If nrec = 0 Then
            Con_P.Panel6.Enabled = False ' disabilita il pannello se non ci sono record
        End If
    End Sub

    Public Sub carica_pkey_spu()
        Dim myok As Boolean
        If myPL = "P" Then
            ' MAX + 1 proposes the next site key; on an empty table MAX is null, so the sum is
            ' null too and is read below as DBNull and replaced by 1.
            myok = seleDB("SELECT MAX (pkey_spu) + 1 FROM Sito_Puntuale")
        End If
        If myPL = "L" Then
            myok = seleDB("SELECT MAX (pkey_sln) + 1 FROM Sito_lineare")
        End If
        inuller = 1
        ' If seleDB failed this block is skipped and myid keeps the value it had before.
        If myok Then
            Try
                myobjreader.Read()
                If IsDBNull(myobjreader.GetValue(0)) Then
                    myid = 1
                Else
                    ' CInt converts the numeric result: with keys 1 to 6 the next key is 7.
                    myid = CInt(myobjreader.GetValue(0))
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
        ' seleDB left the connection open; it is closed here once the single value is read.
        myobjconn.Close()

        If myPL = "P" Then
            ' Str puts a leading space before a non-negative number, so the box gets " 7"; chiave
            ' trims it before parsing, and the identifier below uses Trim to drop the space.
            Con_P.pkey_spu.Text = Str(myid)
            Con_P.TextBox2.Text = mytpro
            Con_P.ubicazione_prov.Text = mypro
            Con_P.TextBox3.Text = mytcom
            Con_P.ubicazione_com.Text = mycom
            ' The identifier joins province code, municipality code, the kind letter and the key:
            ' mypro "012", mycom "345" and key 7 give "012345P7".
            Con_P.id_spu.Text = mypro & mycom & "P" & Trim(Str(myid))
            Con_P.data_sito.Text = "01/01/1900"
        ElseIf myPL = "L" Then
            Con_L.pkey_spu.Text = Str(myid)
            Con_L.TextBox2.Text = mytpro
            Con_L.ubicazione_prov.Text = mypro
            Con_L.TextBox3.Text = mytcom
            Con_L.ubicazione_com.Text = mycom
            Con_L.id_spu.Text = mypro & mycom & "L" & Trim(Str(myid))
            Con_L.data_sito.Text = "01/01/1900"
        End If


    End Sub


    Public Sub carica_pkey_indpu()
        Dim myok As Boolean
        Dim mynewkey As Integer
        ' mynewkey starts at 0 and stays 0 when seleDB fails, so a failed lookup writes " 0" as
        ' the new key.
        mynewkey = 0
        If myPL = "P" Then
            myok = seleDB("SELECT MAX (pkey_indpu) + 1 FROM Indagini_Puntuali")
        End If
        If myPL = "L" Then
            myok = seleDB("SELECT MAX (pkey_indln) + 1 FROM Indagini_lineari")
        End If
        inuller = 1
        If myok Then
            Try
                myobjreader.Read()
                If IsDBNull(myobjreader.GetValue(0)) Then
                    mynewkey = 1
                Else
                    mynewkey = CInt(myobjreader.GetValue(0))
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
        myobjconn.Close()


        If myPL = "P" Then
            Con_P.pkey_indpu.Text = Str(mynewkey)
            ' The new investigation is linked to the current site by copying the site key into its
            ' parent-key box.
            Con_P.Ipkey_spu.Text = Con_P.pkey_spu.Text
            Con_P.data_ind.Text = "01/01/1900"
        ElseIf myPL = "L" Then
            Con_L.pkey_indpu.Text = Str(mynewkey)
            Con_L.Ipkey_spu.Text = Con_L.pkey_spu.Text
            Con_L.data_ind.Text = "01/01/1900"
        End If

    End Sub

    Public Sub carica_pkey_parpu()
        Dim myok As Boolean
        Dim mynewkey As Integer
        mynewkey = 0
        If myPL = "P" Then
            myok = seleDB("SELECT MAX (pkey_parpu) + 1 FROM Parametri_Puntuali")
        End If
        If myPL = "L" Then
            myok = seleDB("SELECT MAX (pkey_parln) + 1 FROM Parametri_lineari")
        End If
        inuller = 1
        If myok Then
            Try
                myobjreader.Read()
                If IsDBNull(myobjreader.GetValue(0)) Then
                    mynewkey = 1
                Else
                    mynewkey = CInt(myobjreader.GetValue(0))
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
        myobjconn.Close()


        If myPL = "P" Then
            Con_P.pkey_parpu.Text = Str(mynewkey)
            ' Links the new parameter to the current investigation in the same way.
            Con_P.Ppkey_indpu.Text = Con_P.pkey_indpu.Text
            Con_P.data_par.Text = "01/01/1900"
        ElseIf myPL = "L" Then
            Con_L.pkey_parpu.Text = Str(mynewkey)
            Con_L.Ppkey_indpu.Text = Con_L.pkey_indpu.Text
            Con_L.data_par.Text = "01/01/1900"
        End If
    End Sub

    Public Sub carica_pkey_curve()
        Dim myok As Boolean
        Dim mynewkey As Integer
        mynewkey = 0
        inuller = 1
        ' Curve keys are numbered across the whole Curve table, not per parameter.
        myok = seleDB("SELECT MAX (pkey_curve) + 1 FROM Curve")
        If myok Then
            Try
                myobjreader.Read()
                If IsDBNull(myobjreader.GetValue(0)) Then
                    mynewkey = 1
                Else
                    mynewkey = CInt(myobjreader.GetValue(0))
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
        myobjconn.Close()

        Con_P.pkey_curve.Text = Str(mynewkey)
        ' Links the new curve to the current parameter.
        Con_P.Cpkey_parpu.Text = Con_P.pkey_parpu.Text
    End Sub

    Public Sub caricaCBmodcoor()
        inuller = 1
        ds_gen = New DataSet("des_tipo_coor")    ' crea un nuovo data set
        ' Descriptions are shown and codes are the value; set_sitip_obj finds rows through the
        ' code column leg_tipo_coor.
        da_gen = New OleDbDataAdapter("Select des_tipo_coor, leg_tipo_coor from des_tipo_coor", myconn)  ' riempie il dataset con la request
        da_gen.Fill(ds_gen, "des_tipo_coor")  ' riempie il dataset
        If myPL = "P" Then
            Con_P.CBmodcoor.DataSource = ds_gen.Tables("des_tipo_coor")
            Con_P.CBmodcoor.DisplayMember = "des_tipo_coor"
            Con_P.CBmodcoor.ValueMember = "leg_tipo_coor"
            ' Binding a DataSource selects the first row; -1 leaves nothing chosen until
            ' set_sitip_obj or the user picks one.
            Con_P.CBmodcoor.SelectedIndex = -1
        ElseIf myPL = "L" Then
            Con_L.CBmodcoor.DataSource = ds_gen.Tables("des_tipo_coor")
            Con_L.CBmodcoor.DisplayMember = "des_tipo_coor"
            Con_L.CBmodcoor.ValueMember = "leg_tipo_coor"
            Con_L.CBmodcoor.SelectedIndex = -1
        End If

    End Sub

    Public Sub caricaCBmodquo()
        inuller = 1
        ds_gen = New DataSet("des_tipo_quota")    ' crea un nuovo data set
        da_gen = New OleDbDataAdapter("Select des_tipo_coor, leg_tipo_coor from des_tipo_quota", myconn)  ' riempie il dataset con la request
        da_gen.Fill(ds_gen, "des_tipo_quota")  ' riempie il dataset
        ' Only Con_P has an elevation-mode combo, so this loader ignores myPL.
        Con_P.CBmodquo.DataSource = ds_gen.Tables("des_tipo_quota")
        Con_P.CBmodquo.DisplayMember = "des_tipo_coor"
        Con_P.CBmodquo.ValueMember = "leg_tipo_coor"
        Con_P.CBmodquo.SelectedIndex = -1
    End Sub

    Public Sub caricaCBscala()

        inuller = 1
        ' Clearing first keeps the five scale values from piling up when the loader runs again.
        Metadati.cbscala.Items.Clear()
        Metadati.cbscala.Items.Add("10000")
        Metadati.cbscala.Items.Add("5000")
        Metadati.cbscala.Items.Add("2000")
        Metadati.cbscala.Items.Add("1000")
        Metadati.cbscala.Items.Add("500")

    End Sub

    Public Sub caricaCBclaInd()
        Dim myq As String

        inuller = 1
        ' DISTINCT keeps one row per class, since ANA_Parametri holds many parameter combinations
        ' under the same class; only classes with rows for the current kind (id_gen = myPL) are
        ' offered.
        myq = "Select distinct id_cla, des_classe_indagine "
        myq = myq & "FROM ANA_Parametri as a, DES_classe_indagine as b "
        myq = myq & "WHERE a.id_gen = '" & myPL & "' "
        myq = myq & "AND b.sig_classe_indagine = a.id_cla"

        inuller = 1
        ds_gen = New DataSet("des_classe_indagine")    ' crea un nuovo data set
        da_gen = New OleDbDataAdapter(myq, myconn)  ' riempie il dataset con la request
        ' Fill uses its own connection from myconn; the new table replaces ds_gen while combos
        ' bound earlier keep their own tables.
        da_gen.Fill(ds_gen, "des_classe_indagine")  ' riempie il dataset
        If myPL = "P" Then
            Con_P.CBclaInd.DataSource = ds_gen.Tables("des_classe_indagine")
            Con_P.CBclaInd.DisplayMember = "des_classe_indagine"
            Con_P.CBclaInd.ValueMember = "id_cla"
            Con_P.CBclaInd.SelectedIndex = -1
        ElseIf myPL = "L" Then
            Con_L.CBclaInd.DataSource = ds_gen.Tables("des_classe_indagine")
            Con_L.CBclaInd.DisplayMember = "des_classe_indagine"
            Con_L.CBclaInd.ValueMember = "id_cla"
            Con_L.CBclaInd.SelectedIndex = -1
        End If

    End Sub

    Public Sub caricaCBtipInd()
        Dim myq As String

        inuller = 1
        ' Switch is the Jet function returning the value after the first true condition: for class
        ' IG with type SP the label is Piezometrica, otherwise the stored description. The alias
        ' keeps the column name des_tipo_indagine that DisplayMember and set_indap_obj use.
        myq = "Select distinct id_tip, Switch (a.id_cla = 'IG' and b.sig_tipo_indagine = 'SP', 'Piezometrica', True, b.des_tipo_indagine) as des_tipo_indagine  "
        myq = myq & "FROM DES_tipo_indagine as b, ANA_Parametri as a "
        myq = myq & "WHERE a.id_gen = '" & myPL & "' "
        If myPL = "P" Then
            ' With an empty class box no class filter is added and every type of the current kind
            ' is listed; single quotes in the text are doubled so it stays inside one SQL string
            ' literal.
            If Con_P.classe_ind.Text <> "" Then myq = myq & "AND a.id_cla = '" & Replace(Con_P.classe_ind.Text, "'", "''") & "' "
        ElseIf myPL = "L" Then
            If Con_L.classe_ind.Text <> "" Then myq = myq & "AND a.id_cla = '" & Replace(Con_L.classe_ind.Text, "'", "''") & "' "
        End If
        myq = myq & "AND b.sig_tipo_indagine = a.id_tip"

        inuller = 1
        ds_gen = New DataSet("des_tipo_indagine")    ' crea un nuovo data set
        da_gen = New OleDbDataAdapter(myq, myconn)  ' riempie il dataset con la request
        da_gen.Fill(ds_gen, "des_tipo_indagine")  ' riempie il dataset
        If myPL = "P" Then
            Con_P.CBtipInd.DataSource = ds_gen.Tables("des_tipo_indagine")
            Con_P.CBtipInd.DisplayMember = "des_tipo_indagine"
            Con_P.CBtipInd.ValueMember = "id_tip"
            Con_P.CBtipInd.SelectedIndex = -1
        ElseIf myPL = "L" Then
            Con_L.CBtipInd.DataSource = ds_gen.Tables("des_tipo_indagine")
            Con_L.CBtipInd.DisplayMember = "des_tipo_indagine"
            Con_L.CBtipInd.ValueMember = "id_tip"
            Con_L.CBtipInd.SelectedIndex = -1
        End If

    End Sub

    Public Sub caricaCBtipPar()
        Dim myq As String

        inuller = 1
        ' val_min and val_max are selected too so that CBbounds can share this table with
        ' CBtipPar.
        myq = "Select distinct id_par, descr_par, val_min, val_max "
        myq = myq & "FROM DES_parametri as b, ANA_Parametri as a "
        myq = myq & "WHERE a.id_gen = '" & myPL & "' "
        If myPL = "P" Then
            ' Each filter is added only when its box has text, so an investigation with no class
            ' or type lists every parameter of the current kind.
            If Con_P.classe_ind.Text <> "" Then myq = myq & "AND a.id_cla = '" & Replace(Con_P.classe_ind.Text, "'", "''") & "' "
            If Con_P.tipo_ind.Text <> "" Then myq = myq & "AND a.id_tip = '" & Replace(Con_P.tipo_ind.Text, "'", "''") & "' "
        ElseIf myPL = "L" Then
            If Con_L.classe_ind.Text <> "" Then myq = myq & "AND a.id_cla = '" & Replace(Con_L.classe_ind.Text, "'", "''") & "' "
            If Con_L.tipo_ind.Text <> "" Then myq = myq & "AND a.id_tip = '" & Replace(Con_L.tipo_ind.Text, "'", "''") & "' "
        End If
        myq = myq & "AND b.tipo_par = a.id_par"

        inuller = 1
        ds_gen = New DataSet("des_parametri")    ' crea un nuovo data set
        da_gen = New OleDbDataAdapter(myq, myconn)  ' riempie il dataset con la request
        da_gen.Fill(ds_gen, "des_parametri")  ' riempie il dataset

        Dim idxg As Integer
        If myPL = "P" Then
            Con_P.CBtipPar.DataSource = ds_gen.Tables("des_parametri")
            Con_P.CBtipPar.DisplayMember = "descr_par"
            Con_P.CBtipPar.ValueMember = "id_par"
            Con_P.CBtipPar.SelectedIndex = -1
            ' Both combos take the same DataTable, so their rows line up index by index;
            ' set_parap_obj copies CBtipPar's index into CBbounds on that basis.
            Con_P.CBbounds.DataSource = ds_gen.Tables("des_parametri")
            Con_P.CBbounds.DisplayMember = "val_min"
            Con_P.CBbounds.ValueMember = "val_max"
            Con_P.CBbounds.SelectedIndex = -1
        ElseIf myPL = "L" Then
            Con_L.CBtipPar.DataSource = ds_gen.Tables("des_parametri")
            Con_L.CBtipPar.DisplayMember = "descr_par"
            Con_L.CBtipPar.ValueMember = "id_par"
            Con_L.CBtipPar.SelectedIndex = -1
            Con_L.CBbounds.DataSource = ds_gen.Tables("des_parametri")
            Con_L.CBbounds.DisplayMember = "val_min"
            Con_L.CBbounds.ValueMember = "val_max"
            Con_L.CBbounds.SelectedIndex = -1
            'visibilità del pannello campagnafrequent
            idxg = Con_L.CBtipPar.FindStringExact("-------")
            If idxg = 0 Then
                Con_L.Panel9.Visible = True
                Con_L.Panel9.BringToFront()
                Con_L.Label66.Visible = True
            Else
                Con_L.Panel9.Visible = False
                Con_L.Panel9.SendToBack()
                Con_L.Label66.Visible = False
            End If
        End If

    End Sub

    Public Sub caricaCBvalore()
        Dim myq As String
        myq = "Select id_s_lito, des_s_lito from DES_strati_lito "
        inuller = 1
        ds_gen = New DataSet("des_strati_lito")    ' crea un nuovo data set
        da_gen = New OleDbDataAdapter(myq, myconn)  ' riempie il dataset con la request
        da_gen.Fill(ds_gen, "des_strati_lito")  ' riempie il dataset
        If myPL = "P" Then
            Con_P.CBvalore.DataSource = ds_gen.Tables("des_strati_lito")
            Con_P.CBvalore.DisplayMember = "des_s_lito"
            Con_P.CBvalore.ValueMember = "id_s_lito"
            Con_P.CBvalore.SelectedIndex = -1
        ElseIf myPL = "L" Then
            Con_L.CBvalore.DataSource = ds_gen.Tables("des_strati_lito")
            Con_L.CBvalore.DisplayMember = "des_s_lito"
            Con_L.CBvalore.ValueMember = "id_s_lito"
            Con_L.CBvalore.SelectedIndex = -1
        End If

    End Sub

    Public Sub caricaCBattmis()
        Dim myq As String
        myq = "Select id_aff_mis, des_aff_mis from DES_aff_misura "
        inuller = 1
        ds_gen = New DataSet("des_att_misura")    ' crea un nuovo data set
        da_gen = New OleDbDataAdapter(myq, myconn)  ' riempie il dataset con la request
        da_gen.Fill(ds_gen, "des_att_misura")  ' riempie il dataset
        If myPL = "P" Then
            Con_P.CBattmis.DataSource = ds_gen.Tables("des_att_misura")
            Con_P.CBattmis.DisplayMember = "des_aff_mis"
            Con_P.CBattmis.ValueMember = "id_aff_mis"
            Con_P.CBattmis.SelectedIndex = -1
        ElseIf myPL = "L" Then
            Con_L.CBattmis.DataSource = ds_gen.Tables("des_att_misura")
            Con_L.CBattmis.DisplayMember = "des_aff_mis"
            Con_L.CBattmis.ValueMember = "id_aff_mis"
            Con_L.CBattmis.SelectedIndex = -1
        End If

    End Sub


    ''' <summary>
    ''' Computes in myid the next site key of kind tiposito within the range stored in Limiti, or
    ''' -999 when no key can be given.
    ''' </summary>
    Public Sub controlla_maxid(ByVal tiposito As String)
        Dim mymaxid, maxp, minp, maxl, minl As Integer
        Dim mySelectQuery As String
        mySelectQuery = "select minp,maxp,minl,maxl from Limiti;"
        If seleDB(mySelectQuery) Then
            ' Only the first row of Limiti is read; all four limits must be non-zero, so a table
            ' still holding a zero stops here with myid = -999.
            myobjreader.Read()
            minp = myobjreader.GetValue(0)
            maxp = myobjreader.GetValue(1)
            minl = myobjreader.GetValue(2)
            maxl = myobjreader.GetValue(3)
            If minp = 0 Or maxp = 0 Or minl = 0 Or maxl = 0 Then
                MsgBox("I limiti di chiave non sono stati impostati, fare prima l'operazione di amministrazione")
                myid = -999
                Exit Sub
            End If
        Else
            MsgBox("Errore nella lettura dei Limiti di chiave")
            myid = -999
            Exit Sub
        End If
        If tiposito = "P" Then
            mySelectQuery = "select max(pkey_spu) from Sito_Puntuale"
            ' An empty site table, or a failed query, leaves the next key at the range minimum.
            mymaxid = minp
        ElseIf tiposito = "L" Then
            mySelectQuery = "select max(pkey_sln) from Sito_lineare"
            mymaxid = minl
        End If
        If seleDB(mySelectQuery) Then
            myobjreader.Read()
            If myobjreader.HasRows AndAlso Not IsDBNull(myobjreader.GetValue(0)) Then
                ' Example: minp 1000, maxp 1999 and largest pkey_spu 1998 give 1999, which is
                ' accepted; once 1999 is used, the result 2000 exceeds maxp, the message appears
                ' and myid becomes -999.
                mymaxid = myobjreader.GetValue(0) + 1
            End If
        End If

        If tiposito = "P" And mymaxid > maxp Then
            MsgBox("Superato il limite massimo del valore impostato per l'ID dei Siti Puntuali")
            mymaxid = -999
        ElseIf tiposito = "L" And mymaxid > maxl Then
            MsgBox("Superato il limite massimo del valore impostato per l'ID dei Siti Lineari")
            mymaxid = -999
        End If
        myid = mymaxid
    End Sub

    ''' <summary>
    ''' mycheck is a failure flag: it starts True and becomes False only at the end, when no
    ''' required depth is missing.
    ''' </summary>
    Public Sub check_top_bottom(ByRef mycheck As Boolean, ByVal gen01 As String, ByVal cla01 As String, ByVal tip01 As String, Optional ByVal par01 As String = "")
        Dim my_what, mysigcla, mysigpar, mysigtip As String
        Dim myquery As String = ""
        Dim myobb As Boolean = False
        mycheck = True
        mysigcla = ""
        mysigtip = ""
        mysigpar = ""
        my_what = ""

        ' The texts passed in are descriptions, so each is turned back into its code; Jet accepts
        ' double quotes as string delimiters, and doubling any double quote inside keeps the text
        ' in one literal.
        myquery = "Select sig_classe_indagine from des_classe_indagine where des_classe_indagine = """ & Replace(cla01, """", """""") & """;"
        If seleDB(myquery) AndAlso myobjreader.Read() Then
            ' If a lookup fails or finds nothing, the code stays empty and the final query then
            ' matches no row.
            mysigcla = myobjreader.GetString(0)
        End If

        myquery = "Select sig_tipo_indagine from des_tipo_indagine where des_tipo_indagine = """ & Replace(tip01, """", """""") & """;"
        If seleDB(myquery) AndAlso myobjreader.Read() Then
            mysigtip = myobjreader.GetString(0)
        End If

        If par01 <> "" Then
            myquery = "Select tipo_par from des_parametri where descr_par = """ & Replace(par01, """", """""") & """;"
            If seleDB(myquery) AndAlso myobjreader.Read() Then
                mysigpar = myobjreader.GetString(0)
            End If
        End If
        ' Without par01 the investigation flag top_bottom_ind is read; with par01 the parameter
        ' flag top_bottom_par of the full class, type and parameter combination replaces it.
        myquery = "Select top_bottom_ind from ana_parametri where id_gen = """ & Replace(gen01, """", """""") & """ and id_cla = """ & Replace(mysigcla, """", """""") & """ and id_tip = """ & Replace(mysigtip, """", """""") & """;"
        If par01 <> "" Then
            myquery = "Select top_bottom_par from ana_parametri where id_gen = """ & Replace(gen01, """", """""") & """ and id_cla = """ & Replace(mysigcla, """", """""") & """ and id_tip = """ & Replace(mysigtip, """", """""") & """ and id_par = """ & Replace(mysigpar, """", """""") & """;"
        End If
        If seleDB(myquery) AndAlso myobjreader.Read() Then
            myobb = myobjreader.GetValue(0)
        End If
        ' myobb stays False when seleDB reports failure or no row matches, and then no depth is
        ' required.
        If myobb Then
            ' Example: gen01 "P", no par01, flag true and an empty top depth: the message is
            ' shown, focus moves to prof_top and mycheck stays True.
            If gen01 = "P" Then
                If par01 = "" Then
                    If Con_P.prof_top.Text = "" Then
                        MsgBox("Il valore di profondità del top dell'indagine è obbligatorio")
                        Con_P.prof_top.Focus()
                        Exit Sub
                    End If
                    If Con_P.prof_bot.Text = "" Then
                        MsgBox("Il valore di profondità del bottom dell'indagine è obbligatorio")
                        Con_P.prof_bot.Focus()
                        Exit Sub
                    End If
                Else
                    If Con_P.pprof_top.Text = "" Then
                        MsgBox("Il valore di profondità del top del parametro è obbligatorio")
                        Con_P.pprof_top.Focus()
                        Exit Sub
                    End If
                    If Con_P.pprof_bot.Text = "" Then
                        MsgBox("Il valore di profondità del bottom del parametro è obbligatorio")
                        Con_P.pprof_bot.Focus()
                        Exit Sub
                    End If
                End If
            ElseIf gen01 = "L" Then

                If Con_L.pprof_top.Text = "" Then
                    MsgBox("Il valore di profondità del top del parametro è obbligatorio")
                    Con_L.pprof_top.Focus()
                    Exit Sub
                End If
                If Con_L.pprof_bot.Text = "" Then
                    MsgBox("Il valore di profondità del bottom del parametro è obbligatorio")
                    Con_L.pprof_bot.Focus()
                    Exit Sub
                End If

            End If
        End If
        mycheck = False
    End Sub


    Public Sub UnicoTipoPar()
        ' Lists the parameter codes of ANA_Parametri for the current kind, class and type; GROUP
        ' BY makes each code appear once, so the count below is of distinct codes.
        Dim myquery As String = "SELECT id_par FROM ANA_Parametri WHERE"
        myquery = myquery & " id_gen = '" & myPL & "'"
        If myPL = "P" Then
            myquery = myquery & " AND id_cla = '" & Replace(Con_P.classe_ind.Text, "'", "''") & "'"
            myquery = myquery & " AND id_tip = '" & Replace(Con_P.tipo_ind.Text, "'", "''") & "'"
        Else
            myquery = myquery & " AND id_cla = '" & Replace(Con_L.classe_ind.Text, "'", "''") & "'"
            myquery = myquery & " AND id_tip = '" & Replace(Con_L.tipo_ind.Text, "'", "''") & "'"
        End If
        myquery = myquery & " group by id_par;"

        If seleDB(myquery) Then
            Try
                ' nreca is reset only when the query runs; if seleDB fails, nreca and mypar keep
                ' the values of the previous call. After the loop mypar holds the last code read,
                ' the only one when nreca is 1.
                nreca = 0
                While myobjreader.Read
                    mypar = myobjreader.GetString(0)
                    nreca = nreca + 1
                End While
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
        ' Closes the connection that seleDB left open.
        myobjconn.Close()

    End Sub

    ''' <summary>
    ''' Returns the unit of measure of the parameter type in the tipo_par box of Con_P or Con_L,
    ''' chosen by orig.
    ''' </summary>
    Public Function u_mis(ByVal orig As String) As String
        Dim myquery As String
        u_mis = ""

        myquery = "Select u_misura FROM DES_Parametri "


        If orig = "P" Then
            myquery = myquery & "WHERE tipo_par = '" & Replace(Con_P.tipo_par.Text, "'", "''") & "'"
        End If

        If orig = "L" Then
            myquery = myquery & "WHERE tipo_par = '" & Replace(Con_L.tipo_par.Text, "'", "''") & "'"
        End If

        If seleDB(myquery) Then
            Try
                ' A null unit gives an empty string. When no row matches, Read returns False and
                ' GetValue throws; the message is shown and the result stays empty.
                myobjreader.Read()
                If IsDBNull(myobjreader.GetValue(0)) Then
                    u_mis = ""
                Else
                    u_mis = CStr(myobjreader.GetValue(0))
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Function
            End Try

        End If

    End Function

    ''' <summary>
    ''' Replaces only the first occurrence of the user's separator sepc with the system's: with sepc
    ''' "," and sepsys ".", "12,5" becomes "12.5" and "1,2,3" becomes "1.2,3". Text without sepc
    ''' comes back unchanged.
    ''' </summary>
    Public Function toval(ByVal mystr As String) As String
        Dim myquo, mylen01 As Integer
        myquo = InStr(mystr, sepc)
        If myquo > 0 Then
            mylen01 = Len(mystr)
            toval = Mid(mystr, 1, myquo - 1) & sepsys & Mid(mystr, myquo + 1, mylen01 - myquo)
        Else
            toval = mystr
        End If
    End Function

    ''' <summary>
    ''' Same first-occurrence rule with a fixed comma and dot: "3,7" becomes "3.7", and a text
    ''' without a comma is returned unchanged.
    ''' </summary>
    Public Function tovaldot(ByVal mystr As String) As String
        Dim myquo, mylen01 As Integer
        myquo = InStr(mystr, ",")
        If myquo > 0 Then
            mylen01 = Len(mystr)
            tovaldot = Mid(mystr, 1, myquo - 1) & "." & Mid(mystr, myquo + 1, mylen01 - myquo)
        Else
            tovaldot = mystr
        End If
    End Function

    ''' <summary>
    ''' Turns a key box's text into an Integer: empty text gives vuoto (0 in the set_* loaders, -1
    ''' in the list loaders); otherwise the text is trimmed and parsed with the invariant culture,
    ''' so Str's leading space is accepted and non-numeric text throws FormatException to the
    ''' caller.
    ''' </summary>
    Private Function chiave(ByVal testo As String, ByVal vuoto As Integer) As Integer
        If testo = "" Then Return vuoto
        Return Integer.Parse(Trim(testo), Globalization.CultureInfo.InvariantCulture)
    End Function

End Module

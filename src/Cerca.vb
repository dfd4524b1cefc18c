''' <summary>
''' Lets the user pick a municipality, either from the per-municipality database files in the
''' application folder or through linked region, province and municipality lists, and then opens
''' that database or has one generated. Every lookup runs against the master CdI_Tabelle.mdb. Each
''' routine saves the shared currdb in memcurrdb, points currdb at the master, opens and closes the
''' shared connection, and puts currdb back, so the chosen database changes only in
''' BTTvisualizza_Click. Picking a municipality fills the code boxes and sets CercaCosa to Seleziona
''' or Genera, while picking from CBdb clears those boxes. The inuller flag, set to 1 around changes
''' the code makes to CBdb, stops CBdb_SelectedIndexChanged from undoing a municipality choice.
''' </summary>
Public Class Cerca
    ''' <summary>
    ''' Holds the query built by whichever routine ran last; every routine overwrites it before
    ''' running it.
    ''' </summary>
    Public sSQL1 As String
    ''' <summary>
    ''' Copy of the shared currdb taken before switching to the master file, so it can be put back
    ''' afterwards.
    ''' </summary>
    Public memcurrdb As String
    Public myerr As Integer

    Private Sub Cerca_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim file As String
        Dim datapath As String
        Dim mydirectory As String()
        Dim mypro As String
        Dim mycom As String

        CBdb.Items.Clear()
        CBdb.Visible = False
        Label2.Visible = False
        Label3.Visible = False

        Me.memcurrdb = currdb

        ' When currdb holds "nd", the master file is used for the name lookup; any other value is
        ' left as it is for OpenDB.
        If Me.memcurrdb = "nd" Then
            currdb = "CdI_Tabelle.mdb"
        End If

        Call OpenDB()
        Try
            myobjconn.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' If the connection cannot open, currdb is put back and the database list stays
            ' hidden.
            currdb = memcurrdb
            Exit Sub
        End Try

        datapath = Application.StartupPath
        mydirectory = System.IO.Directory.GetFiles(datapath, "*.mdb")
        For Each file In mydirectory
            ' Only names containing CdI_Tabelle_ are listed, so the master CdI_Tabelle.mdb, which
            ' has no trailing underscore, is skipped.
            If InStr(file, "CdI_Tabelle_") <> 0 Then
                ' For ...\CdI_Tabelle_001272.mdb, the 3 characters after the 12-character prefix
                ' give "001" as the province code, and the next 3 give "272" as the municipality
                ' code.
                mypro = Mid(file, InStr(file, "CdI_Tabelle_") + 12, 3)
                mycom = Mid(file, InStr(file, "CdI_Tabelle_") + 15, 3)

                Me.sSQL1 = " SELECT Provincia, Comune FROM ANA_Comuni WHERE CodISTATPro=? And CodISTATCom=?"

                ' OleDb binds ? markers by position, so the province value must be added before
                ' the municipality value.
                Dim myobjcmd As New Data.OleDb.OleDbCommand(sSQL1, myobjconn)
                myobjcmd.Parameters.AddWithValue("@CodISTATPro", mypro)
                myobjcmd.Parameters.AddWithValue("@CodISTATCom", mycom)

                Try
                    Dim myreader As System.Data.OleDb.OleDbDataReader = myobjcmd.ExecuteReader()
                    While myreader.Read()
                        ' An entry reads "Province Municipality, CdI_Tabelle_001272.mdb", where 12
                        ' prefix characters, 6 digits and ".mdb" make the 22 taken. The comma
                        ' after the names is what CMBcomune_SelectedIndexChanged searches for, and
                        ' BTTvisualizza_Click takes the file name back out of this text.
                        CBdb.Items.Add(myreader.GetValue(0) & " " & myreader.GetValue(1) & ", " & Mid(file, InStr(file, "CdI_Tabelle_"), 22))
                    End While
                    myreader.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            End If
        Next file

        myobjconn.Close()

        ' The list and its labels are shown only if at least one file matched a row in ANA_Comuni.
        If CBdb.Items.Count > 0 Then
            CBdb.Sorted = True
            CBdb.Visible = True
            Label2.Visible = True
            Label3.Visible = True
        End If

        currdb = memcurrdb

        inuller = 0

    End Sub

    Private Sub CMBregione_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMBregione.DropDown
        Riempe_tendine_da_DB_Comuni(1)
    End Sub

    Private Sub CMBprovincia_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMBprovincia.DropDown
        Riempe_tendine_da_DB_Comuni(2)
    End Sub

    Private Sub CMBcomune_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMBcomune.DropDown
        Riempe_tendine_da_DB_Comuni(3)
    End Sub

    ''' <summary>
    ''' tipo_ente 1, 2 or 3 means region, province or municipality. Each level clears its own list
    ''' and the lists below it, so a stale lower choice cannot remain after an upper one is
    ''' reopened.
    ''' </summary>
    Private Sub Riempe_tendine_da_DB_Comuni(ByVal tipo_ente As Integer)

        BTTvisualizza.Enabled = False
        memcurrdb = currdb

        If tipo_ente < 4 Then
            CMBcomune.Items.Clear()
            CMBcomune.Text = ""
            TXBistat3.Text = ""
            ' The query is overwritten at each deeper level, so only the one for the clicked list
            ' survives; with tipo_ente = 2, the municipality query is replaced by the
            ' province-by-region query. Single quotes are doubled to keep names like those with
            ' apostrophes inside the SQL string.
            Me.sSQL1 = " SELECT Comune FROM ANA_Comuni WHERE Provincia ='" & Trim(Replace(CMBprovincia.Text, "'", "''")) & "' AND CodISTAT <> '01001999' ORDER by Comune"
            If tipo_ente < 3 Then
                CMBprovincia.Items.Clear()
                CMBprovincia.Text = ""
                TXBistat2.Text = ""
                Me.sSQL1 = " SELECT distinct Provincia FROM ANA_Comuni WHERE Regione ='" & Trim(Replace(CMBregione.Text, "'", "''")) & "' ORDER by Provincia"
                If tipo_ente < 2 Then
                    CMBregione.Items.Clear()
                    TXBistat1.Text = ""
                    Me.sSQL1 = " SELECT distinct Regione FROM ANA_Comuni ORDER by Regione"
                End If
            End If
        End If

        ' Lookups always read the master file, whatever database is currently selected.
        currdb = "CdI_Tabelle.mdb"
        myobjconn.Close()

        Call OpenDB()

        If seleDB(Me.sSQL1) = True Then

            Try

                ' Rows are read only when seleDB returns True, and each row's first column is
                ' added to the list matching tipo_ente.
                While myobjreader.Read()
                    Select Case tipo_ente
                        Case 1
                            CMBregione.Items.Add(myobjreader.GetString(0))
                        Case 2
                            CMBprovincia.Items.Add(myobjreader.GetString(0))
                        Case 3
                            CMBcomune.Items.Add(myobjreader.GetString(0))
                    End Select
                End While

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If

        myobjconn.Close()
        currdb = memcurrdb

    End Sub

    Private Sub CMBregione_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMBregione.SelectedIndexChanged
        Call ISTAT_ente(1)
    End Sub

    Private Sub CMBprovincia_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMBprovincia.SelectedIndexChanged
        Call ISTAT_ente(2)
    End Sub

    Private Sub CMBcomune_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMBcomune.SelectedIndexChanged
        Call ISTAT_ente(3)
        inuller = 1
        ' If a listed database starts with "Provincia Comune,", it is opened; otherwise a new one
        ' is generated.
        If CBdb.FindString(CMBprovincia.Text & " " & CMBcomune.Text & ",") > -1 Then
            CercaCosa = "Seleziona"
        Else
            CercaCosa = "Genera"
        End If
        CBdb.Text = ""
        inuller = 0
        BTTvisualizza.Enabled = True
        Exit Sub
    End Sub

    Private Sub CBdb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBdb.SelectedIndexChanged

        If inuller = 0 Then

            TXBistat1.Text = ""
            TXBistat2.Text = ""
            TXBistat3.Text = ""

            BTTvisualizza.Enabled = True
            CercaCosa = "Seleziona"

        End If
    End Sub

    ''' <summary>
    ''' Looks up the code of the region, province or municipality now shown and writes it to the
    ''' matching code box; a municipality is matched by province and name together.
    ''' </summary>
    Private Sub ISTAT_ente(ByVal tipo_ente As Integer)

        Select Case tipo_ente
            Case 1
                Me.sSQL1 = " SELECT distinct CodISTATReg FROM ANA_Comuni WHERE Regione='" & Trim(Replace(CMBregione.Text, "'", "''")) & "'"
            Case 2
                Me.sSQL1 = " SELECT distinct CodISTATPro FROM ANA_Comuni WHERE Provincia='" & Trim(Replace(CMBprovincia.Text, "'", "''")) & "'"
            Case 3
                Me.sSQL1 = " SELECT CodISTATCom FROM ANA_Comuni WHERE Provincia='" & Trim(Replace(CMBprovincia.Text, "'", "''")) & "' And Comune='" & Trim(Replace(CMBcomune.Text, "'", "''")) & "'"
        End Select

        memcurrdb = currdb
        currdb = "CdI_tabelle.mdb"
        Call OpenDB()

        If seleDB(Me.sSQL1) = True Then

            Try

                ' If several rows come back, the box keeps the value of the last one.
                While myobjreader.Read()
                    Select Case tipo_ente
                        Case 1
                            TXBistat1.Text = myobjreader.GetValue(0)
                        Case 2
                            TXBistat2.Text = myobjreader.GetValue(0)
                        Case 3
                            TXBistat3.Text = myobjreader.GetValue(0)
                    End Select
                End While

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If

        myobjconn.Close()
        currdb = memcurrdb

    End Sub

    ''' <summary>
    ''' Leaves early if the choice is already the open database. Otherwise it sets currdb, mypro and
    ''' mycom from the codes or from the CBdb entry, generates the file when needed, and then checks
    ''' it before updating the main window.
    ''' </summary>
    Private Sub BTTvisualizza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTTvisualizza.Click
        Dim mypos As Integer = 0

        If CBdb.Text <> "" Then

            mypos = InStr(CBdb.Text, "CdI_Tabelle_")

            ' Compares the 6 code characters after the prefix with mypro followed by mycom.
            If Mid(CBdb.Text, mypos + 12, 6) = mypro & mycom Then
                main.TSS_label.Text = "Il Comune selezionato è già quello corrente"
                Me.Close()
                Exit Sub
            End If

        End If

        ' The mycom <> "" test keeps two empty values from counting as a match when nothing has
        ' been chosen yet.
        If Me.TXBistat2.Text = mypro And Me.TXBistat3.Text = mycom And mycom <> "" Then
            main.TSS_label.Text = "Il Comune selezionato è già quello corrente"
            Me.Close()
            Exit Sub
        End If


        ' Codes from the lists win over CBdb, which is why picking from CBdb clears the code
        ' boxes.
        If Me.TXBistat3.Text <> "" Then

            mypro = Me.TXBistat2.Text
            mycom = Me.TXBistat3.Text
            currdb = "CdI_Tabelle_" & mypro & mycom & ".mdb"

        ElseIf CBdb.SelectedIndex > -1 Then

            ' Takes the 22-character file name out of the list text, then reads its codes at
            ' positions 13 and 16, just after the 12-character prefix.
            currdb = Mid(CBdb.Text, InStr(CBdb.Text, "CdI_Tabelle_"), 22)
            mypro = Mid(currdb, 13, 3)
            mycom = Mid(currdb, 16, 3)

        Else

            main.TSS_label.Text = "Il Comune non è stato selezionato"
            Me.Close()
            Exit Sub

        End If

        Select Case CercaCosa

            Case "Genera"

                ' GeneraDB is called with currdb emptied but with mypro and mycom already set to
                ' the new codes.
                currdb = ""
                Call GeneraDB()

            Case "Seleziona"

        End Select

        If OpenDBcheck() = True Then

            MsgBox("Database aperto o Password errata")
            main.TSS_label.Text = "Password del database errata"
            inuller = 1
            ' inuller is raised so that clearing the selection does not trigger the CBdb handler's
            ' reset.
            CBdb.SelectedIndex = -1
            inuller = 0
            main.Close()

        Else

            If verificaDB() = True Then

                MsgBox("Questo database è corrotto oppure si tratta di una vecchia versione (provare ad importare)")
                main.TSS_label.Text = "Database corrotto"
                inuller = 1
                CBdb.SelectedIndex = -1
                inuller = 0
                main.Close()

            Else

                ' Only after both checks pass are the main window's menus enabled and the status
                ' labels filled with the new database, province and municipality.
                Call SetValCurrDB()

                main.TSBsito_P.Visible = True
                main.TSBsito_L.Visible = True
                main.TSBDBesp.Visible = True
                main.TSimpDBcom.Enabled = True
                main.TSB_pdf.Visible = True
                main.TSinsSP.Enabled = True
                main.TSinsSL.Enabled = True
                main.TSespDBcom.Enabled = True
                main.TS_Stampa.Enabled = True
                main.TS_admin.Enabled = True
                main.TSMeta.Enabled = True

                main.tsl1.Text = "Banca dati selezionata: " & currdb
                main.tsl2.Text = "Provincia: " & mytpro
                main.tsl3.Text = "Comune: " & mytcom
                main.tsl1.Visible = True
                main.tsl2.Visible = True
                main.tsl3.Visible = True
                main.TSS_label.Text = "Comune selezionato correttamente"

                Me.Close()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Joins the province and municipality codes into the same 6-character form used in the file
    ''' names.
    ''' </summary>
    Private Function CodISTAT() As String
        CodISTAT = TXBistat2.Text & TXBistat3.Text
    End Function

    Private Sub TXBistat3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXBistat3.TextChanged

    End Sub

End Class

''' <summary>
''' Edits one record of the Metadati table through a form. On load it shows the first stored record
''' or, when the table is empty, fills the extent boxes from the municipality's row. Every read goes
''' through seleDB, which leaves its result in the shared myobjreader that each method then
''' inspects. Writes build an UPDATE or an INSERT string and run it on the shared myobjconn,
''' choosing between them by first querying for the current ID. The numeric boxes are checked when
''' focus leaves them, and those checks reach the save handler through myCheck, while paired date
''' controls copy each other's text through their change events.
''' </summary>
Public Class Metadati
    Public nrecMeta As Integer
    ''' <summary>
    ''' Reset to 0 at the start of every save and set to 1 by any Leave check that rejects its
    ''' input, and the save goes ahead only while it is not 1.
    ''' </summary>
    Public myCheck As Integer

    Private Sub Metadati_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myId_Meta As String
        Dim myqmeta As String

        OpenDB()
        caricaCBscala()
        ' Delete stays off unless a stored record is actually shown.
        TSBdel.Enabled = False
        myqmeta = "SELECT * FROM Metadati;"
        seleDB(myqmeta)
        If myobjreader.HasRows Then
            myobjreader.Read()
            ' Only the first row is used: its column 0 is taken as the ID, and caricaMeta then
            ' queries for that row again by ID.
            myId_Meta = myobjreader.GetValue(0)
            caricaMeta(myId_Meta)
            TSBdel.Enabled = True
        Else
            ' An empty table starts the form with only the municipality's extent filled in.
            FillCoords()
        End If
    End Sub
    Private Sub FillCoords()
        Dim myqcoord As String
        ' The codes come from mycom and mypro, and single quotes are doubled so each code stays
        ' inside its quoted literal, e.g. O'X becomes O''X.
        myqcoord = "Select * from ANA_Comuni where codISTATcom = '" + Replace(mycom, "'", "''") + "' and codISTATpro = '" + Replace(mypro, "'", "''") + "'"
        seleDB(myqcoord)
        ' Columns 7 to 10 are read as west, east, south and north. The extent is filled only when
        ' the municipality has a row and its west column is not Null.
        If myobjreader.FieldCount = 11 Then
            ' AndAlso means GetValue runs only after Read has reported a row, so a missing
            ' municipality leaves the boxes as they were.
            If myobjreader.Read() AndAlso IsDBNull(myobjreader.GetValue(7)) = False Then
                tbestO.Text = myobjreader.GetValue(7).ToString
                tbestE.Text = myobjreader.GetValue(8).ToString
                tbestS.Text = myobjreader.GetValue(9).ToString
                tbestN.Text = myobjreader.GetValue(10).ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Doubles every double quote so the text stays inside the Chr(34)-quoted literals used by
    ''' every statement here, e.g. ab"c becomes ab""c.
    ''' </summary>
    Private Function sqlstr(ByVal mytext As String) As String
        Return Replace(mytext, Chr(34), Chr(34) + Chr(34))
    End Function

    ''' <summary>
    ''' Clears the form first, which also refills the extent through FillCoords, so an ID with no
    ''' row leaves a blank form showing the municipality's extent. The ID is only read, never
    ''' assigned, despite ByRef.
    ''' </summary>
    Private Sub caricaMeta(ByRef mymeta As String)
        Dim myqmeta As String
        Dim mydata As String
        ClearFormMeta()
        '******* Caricamento informazioni sui metadati

        myqmeta = "SELECT * FROM Metadati WHERE ID_Metadato = " + Chr(34) + sqlstr(mymeta) + Chr(34)
        seleDB(myqmeta)
        If myobjreader.HasRows = True Then
            myobjreader.Read()
            tbIDmeta.Text = myobjreader("ID_Metadato").ToString
            tbResM.Text = myobjreader("resp_metadato_nome").ToString
            tbemailResM.Text = myobjreader("resp_metadato_email").ToString
            tbsiteResM.Text = myobjreader("resp_metadato_sito").ToString
            ' Keeps the first 10 characters of the value's text, so text such as "dd/mm/yyyy
            ' hh:mm:ss" becomes "dd/mm/yyyy". A Null column gives "", and then the paired
            ' control's current text is used.
            mydata = Mid(myobjreader("data_metadato").ToString, 1, 10)
            If mydata = "" Then
                mydata = tbDataM1.Text
            End If
            ' Setting this box raises TextChanged, which copies the date into tbDataM1 as well.
            tbDataM.Text = mydata
            tbPdato.Text = myobjreader("proprieta_dato_nome").ToString
            tbemailPdato.Text = myobjreader("proprieta_dato_email").ToString
            tbsitePdato.Text = myobjreader("proprieta_dato_sito").ToString
            mydata = Mid(myobjreader("data_dato").ToString, 1, 10)
            If mydata = "" Then
                mydata = tbDataPdato1.Text
            End If
            tbdataPdato.Text = mydata
            tbdescD.Text = myobjreader("desc_dato").ToString
            tbPCD.Text = myobjreader("contatto_dato_nome").ToString
            tbemailPCD.Text = myobjreader("contatto_dato_email").ToString
            tbsitePCD.Text = myobjreader("contatto_dato_sito").ToString
            tbscala.Text = myobjreader("scala").ToString
            cbscala.Text = tbscala.Text
            tbestO.Text = myobjreader("estensione_ovest").ToString
            tbestE.Text = myobjreader("estensione_est").ToString
            tbestS.Text = myobjreader("estensione_sud").ToString
            tbestN.Text = myobjreader("estensione_nord").ToString
            tbprec.Text = myobjreader("precisione").ToString
            tbgene.Text = myobjreader("genealogia").ToString
        End If
        ' caricaMeta is the only method here that closes the reader after reading.
        myobjreader.Close()

    End Sub
    Private Sub TSBdel_Click(sender As Object, e As EventArgs) Handles TSBdel.Click
        Dim myq As String
        Dim objCmd As OleDb.OleDbCommand

        ' The ID is checked before the DELETE runs, so nothing is deleted when the box holds an
        ' unknown ID. Either way the form is cleared, refilled with the municipality extent and
        ' delete is disabled.
        myq = "SELECT * FROM Metadati WHERE ID_Metadato = " + Chr(34) + sqlstr(tbIDmeta.Text) + Chr(34)
        seleDB(myq)
        If myobjreader.HasRows = True Then
            myq = "DELETE FROM Metadati WHERE ID_Metadato = " + Chr(34) + sqlstr(tbIDmeta.Text) + Chr(34)
            objCmd = New OleDb.OleDbCommand
            objCmd.Connection = myobjconn
            objCmd.CommandText = myq
            objCmd.ExecuteNonQuery()
            objCmd.Dispose()
        End If
        ClearFormMeta()
        TSBdel.Enabled = False
    End Sub

    Private Sub TSBsav_Click(sender As Object, e As EventArgs) Handles TSBsav.Click
        Dim myq As String
        Dim objCmd As OleDb.OleDbCommand

        myCheck = 0
        ' Moving focus to tbgene makes the box that had focus raise Leave, so its check runs now
        ' and can set myCheck to 1 before the test below. When tbgene already has focus, no Leave
        ' fires.
        tbgene.Focus()
        If myCheck <> 1 Then
            If tbIDmeta.Text = "" Then
                ' A missing ID is built from the two codes plus "M1", e.g. mypro "001" and mycom
                ' "002" give "001002M1".
                tbIDmeta.Text = mypro + mycom + "M1"
            End If
            myq = "SELECT * FROM Metadati WHERE id_metadato = " + Chr(34) + sqlstr(tbIDmeta.Text) + Chr(34)
            seleDB(myq)
            ' An existing row with this ID gets an UPDATE and anything else gets an INSERT.
            If (myobjreader.HasRows = True) Then
                myq = "UPDATE Metadati SET "
                myq = myq + "resp_metadato_nome = " + Chr(34) + sqlstr(tbResM.Text) + Chr(34) + ","
                myq = myq + "resp_metadato_email = " + Chr(34) + sqlstr(tbemailResM.Text) + Chr(34) + ", "
                myq = myq + "resp_metadato_sito = " + Chr(34) + sqlstr(tbsiteResM.Text) + Chr(34) + ", "

                myq = myq + "data_metadato = " + Chr(34) + sqlstr(tbDataM.Text) + Chr(34) + ", "

                myq = myq + "proprieta_dato_nome = " + Chr(34) + sqlstr(tbPdato.Text) + Chr(34) + ", "
                myq = myq + "proprieta_dato_email = " + Chr(34) + sqlstr(tbemailPdato.Text) + Chr(34) + ", "
                myq = myq + "proprieta_dato_sito = " + Chr(34) + sqlstr(tbsitePdato.Text) + Chr(34) + ", "
                myq = myq + "data_dato = " + Chr(34) + sqlstr(tbdataPdato.Text) + Chr(34) + ", "

                myq = myq + "desc_dato = " + Chr(34) + sqlstr(tbdescD.Text) + Chr(34) + ", "

                myq = myq + "contatto_dato_nome = " + Chr(34) + sqlstr(tbPCD.Text) + Chr(34) + ", "
                myq = myq + "contatto_dato_email = " + Chr(34) + sqlstr(tbemailPCD.Text) + Chr(34) + ", "
                myq = myq + "contatto_dato_sito = " + Chr(34) + sqlstr(tbsitePCD.Text) + Chr(34) + ", "

                ' The scale goes in as the positional "?" and not as literal text. The parameter
                ' is added below under the same empty test, so the placeholder and its value
                ' always appear together.
                If tbscala.Text = "" Then
                    myq = myq + "scala = Null, "
                Else
                    myq = myq + "scala = ?, "
                End If
                ' Empty numeric boxes write Null. Others are passed through tovaldot and added
                ' without quotes.
                If tbestO.Text = "" Then
                    myq = myq + "estensione_ovest = Null, "
                Else
                    myq = myq + "estensione_ovest = " + tovaldot(tbestO.Text) + ", "
                End If
                If tbestE.Text = "" Then
                    myq = myq + "estensione_est = Null, "
                Else
                    myq = myq + "estensione_est = " + tovaldot(tbestE.Text) + ", "
                End If
                If tbestS.Text = "" Then
                    myq = myq + "estensione_sud = Null, "
                Else
                    myq = myq + "estensione_sud = " + tovaldot(tbestS.Text) + ", "
                End If
                If tbestN.Text = "" Then
                    myq = myq + "estensione_nord = Null, "
                Else
                    myq = myq + "estensione_nord = " + tovaldot(tbestN.Text) + ", "
                End If
                If tbprec.Text = "" Then
                    myq = myq + "precisione = Null, "
                Else
                    myq = myq + "precisione = " + tovaldot(tbprec.Text) + ", "
                End If
                ' genealogia comes last with no trailing comma, so any new SET clause must be
                ' added before it with its own ", ".
                myq = myq + "genealogia = " + Chr(34) + sqlstr(tbgene.Text) + Chr(34)

                myq = myq + " WHERE id_metadato = " + Chr(34) + sqlstr(tbIDmeta.Text) + Chr(34) + ";"
            Else
                ' The 20 columns listed here must stay in the same order as the 20 values appended
                ' after VALUES.
                myq = "INSERT INTO Metadati "
                myq = myq + "(id_metadato"
                myq = myq + ", resp_metadato_nome"
                myq = myq + ", resp_metadato_email"
                myq = myq + ", resp_metadato_sito"
                myq = myq + ", data_metadato"
                myq = myq + ", proprieta_dato_nome"
                myq = myq + ", proprieta_dato_email"
                myq = myq + ", proprieta_dato_sito"
                myq = myq + ", data_dato"
                myq = myq + ", desc_dato"
                myq = myq + ", contatto_dato_nome"
                myq = myq + ", contatto_dato_email"
                myq = myq + ", contatto_dato_sito"
                myq = myq + ", scala"
                myq = myq + ", estensione_ovest"
                myq = myq + ", estensione_est"
                myq = myq + ", estensione_sud"
                myq = myq + ", estensione_nord"
                myq = myq + ", precisione"
                myq = myq + ", genealogia"
                myq = myq + ")"

                myq = myq + " VALUES ("
                myq = myq + Chr(34) + sqlstr(tbIDmeta.Text) + Chr(34)
                myq = myq + ", " + Chr(34) + sqlstr(tbResM.Text) + Chr(34)
                myq = myq + ", " + Chr(34) + sqlstr(tbemailResM.Text) + Chr(34)
                myq = myq + ", " + Chr(34) + sqlstr(tbsiteResM.Text) + Chr(34)

                ' INSERT reads the dates from tbDataM1 and tbDataPdato1 and writes Null when they
                ' are empty, while UPDATE reads tbDataM and tbdataPdato and always writes a quoted
                ' string. The change handlers keep each pair holding the same text.
                If tbDataM1.Text = "" Then
                    myq = myq + ", Null"
                Else
                    myq = myq + ", " + Chr(34) + sqlstr(tbDataM1.Text) + Chr(34)
                End If

                myq = myq + ", " + Chr(34) + sqlstr(tbPdato.Text) + Chr(34)
                myq = myq + ", " + Chr(34) + sqlstr(tbemailPdato.Text) + Chr(34)
                myq = myq + ", " + Chr(34) + sqlstr(tbsitePdato.Text) + Chr(34)
                If tbDataPdato1.Text = "" Then
                    myq = myq + ", Null"
                Else
                    myq = myq + ", " + Chr(34) + sqlstr(tbDataPdato1.Text) + Chr(34)
                End If

                myq = myq + ", " + Chr(34) + sqlstr(tbdescD.Text) + Chr(34)

                myq = myq + ", " + Chr(34) + sqlstr(tbPCD.Text) + Chr(34)
                myq = myq + ", " + Chr(34) + sqlstr(tbemailPCD.Text) + Chr(34)
                myq = myq + ", " + Chr(34) + sqlstr(tbsitePCD.Text) + Chr(34)

                If tbscala.Text = "" Then
                    myq = myq + ", Null"
                Else
                    myq = myq + ", ?"
                End If
                If tbestO.Text = "" Then
                    myq = myq + ", Null"
                Else
                    myq = myq + ", " + tovaldot(tbestO.Text)
                End If
                If tbestE.Text = "" Then
                    myq = myq + ", Null"
                Else
                    myq = myq + ", " + tovaldot(tbestE.Text)
                End If
                If tbestS.Text = "" Then
                    myq = myq + ", Null"
                Else
                    myq = myq + ", " + tovaldot(tbestS.Text)
                End If
                If tbestN.Text = "" Then
                    myq = myq + ", Null"
                Else
                    myq = myq + ", " + tovaldot(tbestN.Text)
                End If
                If tbprec.Text = "" Then
                    myq = myq + ", Null"
                Else
                    myq = myq + ", " + tovaldot(tbprec.Text)
                End If
                myq = myq + "," + Chr(34) + sqlstr(tbgene.Text) + Chr(34)
                myq = myq + ");"
            End If
            objCmd = New OleDb.OleDbCommand
            objCmd.Connection = myobjconn
            objCmd.CommandText = myq
            ' Each statement holds at most one "?", and only when tbscala is not empty, so exactly
            ' one value is bound in that case and none otherwise.
            If tbscala.Text <> "" Then
                objCmd.Parameters.AddWithValue("?", tbscala.Text)
            End If
            objCmd.ExecuteNonQuery()
            objCmd.Dispose()
            ' A saved record now exists, so it can be deleted.
            TSBdel.Enabled = True
        End If


    End Sub

    Private Sub ClearFormMeta()
        Dim myq As String
        tbIDmeta.Text = ""
        tbResM.Text = ""
        tbemailResM.Text = ""
        tbsiteResM.Text = ""
        tbDataM.Text = ""
        tbPdato.Text = ""
        tbemailPdato.Text = ""
        tbsitePdato.Text = ""
        tbdataPdato.Text = ""
        tbdescD.Text = ""
        tbPCD.Text = ""
        tbemailPCD.Text = ""
        tbsitePCD.Text = ""
        tbscala.Text = ""
        cbscala.Text = ""
        tbestO.Text = ""
        tbestE.Text = ""
        tbestS.Text = ""
        tbestN.Text = ""
        tbprec.Text = ""
        tbgene.Text = ""
        ' The cleared form is repainted before FillCoords runs its query and refills the extent
        ' from the municipality row.
        Me.Refresh()
        FillCoords()
    End Sub

    Private Sub cbscala_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbscala.SelectedIndexChanged
        ' Save reads tbscala, so a choice in the combo reaches the database only through this
        ' copy.
        tbscala.Text = cbscala.Text
    End Sub

    Private Sub tbDataM_TextChanged(sender As Object, e As EventArgs) Handles tbDataM.TextChanged
        ' tbDataM and tbDataM1 copy each other in both directions, so either one can be read when
        ' saving.
        tbDataM1.Text = tbDataM.Text
    End Sub

    Private Sub tbDataM1_ValueChanged(sender As Object, e As EventArgs) Handles tbDataM1.ValueChanged
        tbDataM.Text = tbDataM1.Text
    End Sub

    Private Sub tbdataPdato_TextChanged(sender As Object, e As EventArgs) Handles tbdataPdato.TextChanged
        ' Same two-way copy for the data date pair: UPDATE reads tbdataPdato and INSERT reads
        ' tbDataPdato1.
        tbDataPdato1.Text = tbdataPdato.Text
    End Sub

    Private Sub tbDataPdato1_ValueChanged(sender As Object, e As EventArgs) Handles tbDataPdato1.ValueChanged
        tbdataPdato.Text = tbDataPdato1.Text
    End Sub

    Private Sub tbprec_Leave(sender As Object, e As EventArgs) Handles tbprec.Leave
        ' An empty box is allowed and saves as Null. Numeric text is rewritten by una_vir.
        ' Anything else is cleared and refocused, and myCheck is set to 1, which stops a save
        ' whose focus move to tbgene raised this Leave.
        If tbprec.Text <> "" Then
            If IsNumeric(tbprec.Text) = True Then
                tbprec.Text = una_vir(tbprec.Text)
            Else
                MsgBox("Il campo precisione deve essere numerico")
                tbprec.Text = ""
                tbprec.Focus()
                myCheck = 1
            End If
        End If
    End Sub

    Private Sub tbestO_Leave(sender As Object, e As EventArgs) Handles tbestO.Leave
        ' Same rule as the precision check, applied to the west extent.
        If tbestO.Text <> "" Then
            If IsNumeric(tbestO.Text) = True Then
                tbestO.Text = una_vir(tbestO.Text)
            Else
                MsgBox("Il campo Estensione Ovest deve essere numerico")
                tbestO.Text = ""
                tbestO.Focus()
                myCheck = 1
            End If
        End If
    End Sub

    Private Sub tbestE_Leave(sender As Object, e As EventArgs) Handles tbestE.Leave
        ' Same rule for the east extent.
        If tbestE.Text <> "" Then
            If IsNumeric(tbestE.Text) = True Then
                tbestE.Text = una_vir(tbestE.Text)
            Else
                MsgBox("Il campo Estensione Est deve essere numerico")
                tbestE.Text = ""
                tbestE.Focus()
                myCheck = 1
            End If
        End If

    End Sub

    Private Sub tbestS_Leave(sender As Object, e As EventArgs) Handles tbestS.Leave
        ' Same rule for the south extent.
        If tbestS.Text <> "" Then
            If IsNumeric(tbestS.Text) = True Then
                tbestS.Text = una_vir(tbestS.Text)
            Else
                MsgBox("Il campo Estensione Sud deve essere numerico")
                tbestS.Text = ""
                tbestS.Focus()
                myCheck = 1
            End If
        End If
    End Sub

    Private Sub tbestN_Leave(sender As Object, e As EventArgs) Handles tbestN.Leave
        ' Same rule for the north extent, the last box that can block a save through myCheck.
        If tbestN.Text <> "" Then
            If IsNumeric(tbestN.Text) = True Then
                tbestN.Text = una_vir(tbestN.Text)
            Else
                MsgBox("Il campo Estensione Nord deve essere numerico")
                tbestN.Text = ""
                tbestN.Focus()
                myCheck = 1
            End If
        End If
    End Sub

End Class

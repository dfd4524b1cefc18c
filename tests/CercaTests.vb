Imports P = SoftMS.My.MyProject

''' <summary>
''' Each test drives main's TSselCom and the Cerca dialog through Dialogo, then reads the outcome in
''' main's status strip and in SoftMS.currdb.
''' </summary>
Public Class CercaTests

    ''' <summary>
    ''' The database files are created and looked for in the program's own folder.
    ''' </summary>
    Private ReadOnly cartella As String = Application.StartupPath

    ''' <summary>
    ''' Choosing Lazio, Roma and Fiumicino fills the ISTAT boxes with 12, 058 and 120. The file name
    ''' joins the province and municipality codes: CdI_Tabelle_058120.mdb.
    ''' </summary>
    Public Sub ComuneNuovoCreaLaBancaDati()
        Dialogo(Sub() P.Forms.main.TSselCom.PerformClick(),
                Sub()
                    Dim c = P.Forms.Cerca
                    Scegli(c.CMBregione, "Lazio")
                    Uguale("12", c.TXBistat1.Text)
                    Scegli(c.CMBprovincia, "Roma")
                    Uguale("058", c.TXBistat2.Text)
                    Scegli(c.CMBcomune, "Fiumicino")
                    Uguale("120", c.TXBistat3.Text)
                    c.BTTvisualizza.PerformClick()
                End Sub)
        Dim m = P.Forms.main
        Uguale(True, IO.File.Exists(IO.Path.Combine(cartella, "CdI_Tabelle_058120.mdb")), "file")
        Uguale("Banca dati selezionata: CdI_Tabelle_058120.mdb", m.tsl1.Text)
        Uguale("Provincia: Roma", m.tsl2.Text)
        Uguale("Comune: Fiumicino", m.tsl3.Text)
        ' Once a database is chosen, the site, metadata and insert commands become available.
        Uguale(True, m.tsl3.Visible And m.TSBsito_P.Visible And m.TSBsito_L.Visible And m.TSMeta.Enabled And m.TSinsSP.Enabled, "comandi")
        ' A municipality whose name begins that of one already listed gets its own database.
        SuBancaDati("CdI_Tabelle.mdb", "INSERT INTO ANA_Comuni (CodISTAT, CodISTATReg, CodISTATPro, CodISTATCom, Regione, Provincia, Comune) VALUES ('12058998', '12', '058', '998', 'Lazio', 'Roma', 'Fiumi')")
        ' Finally removes the inserted row even when the choice fails, so the master
        ' CdI_Tabelle.mdb stays as the other tests expect.
        Try
            ScegliComune("Lazio", "Roma", "Fiumi")
        Finally
            SuBancaDati("CdI_Tabelle.mdb", "DELETE FROM ANA_Comuni WHERE CodISTAT = '12058998'")
        End Try
        ' Fiumi's own code 998 gives CdI_Tabelle_058998.mdb instead of reopening Fiumicino's
        ' 058120.
        Uguale(True, IO.File.Exists(IO.Path.Combine(cartella, "CdI_Tabelle_058998.mdb")), "file di Fiumi")
        Uguale("Comune: Fiumi", m.tsl3.Text)
    End Sub

    ' Runs sql on the database file beside the program.
    Private Sub SuBancaDati(ByVal file As String, ByVal sql As String)
        ' currdb is put back afterwards, so the program keeps the database it had chosen.
        Dim corrente As String = SoftMS.currdb
        SoftMS.currdb = file
        SoftMS.OpenDB()
        SoftMS.seleDB(sql)
        ' Closing the connection releases the file before the program opens it again.
        SoftMS.myobjconn.Close()
        SoftMS.currdb = corrente
    End Sub

    Public Sub BancaDatiElencataSiRiapre()
        ScegliComune("Lazio", "Roma", "Fiumicino")
        ScegliComune("Toscana", "Firenze", "Firenze")
        ' The last choice, Firenze, is current: province 048, municipality 017.
        Uguale("CdI_Tabelle_048017.mdb", SoftMS.currdb)
        Dim elenco As New List(Of String)
        Dialogo(Sub() P.Forms.main.TSselCom.PerformClick(),
                Sub()
                    Dim c = P.Forms.Cerca
                    elenco.AddRange(c.CBdb.Items.Cast(Of String))
                    c.CBdb.SelectedIndex = c.CBdb.FindStringExact("Roma Fiumicino, CdI_Tabelle_058120.mdb")
                    c.BTTvisualizza.PerformClick()
                End Sub)
        ' Each list entry reads "Provincia Comune, file". Choosing one reopens that file without
        ' the region and province combos.
        Uguale("Firenze Firenze, CdI_Tabelle_048017.mdb|Roma Fiumicino, CdI_Tabelle_058120.mdb", String.Join("|", elenco))
        Uguale("CdI_Tabelle_058120.mdb", SoftMS.currdb)
        Uguale("Comune: Fiumicino", P.Forms.main.tsl3.Text)
        ' The same database again is only reported.
        Dialogo(Sub() P.Forms.main.TSselCom.PerformClick(),
                Sub()
                    Dim c = P.Forms.Cerca
                    c.CBdb.SelectedIndex = c.CBdb.FindStringExact("Roma Fiumicino, CdI_Tabelle_058120.mdb")
                    c.BTTvisualizza.PerformClick()
                End Sub)
        ' Choosing the current database again leaves it open as it is and only writes this
        ' message.
        Uguale("Il Comune selezionato è già quello corrente", P.Forms.main.TSS_label.Text)
    End Sub

    Public Sub NessunComuneScelto()
        Dialogo(Sub() P.Forms.main.TSselCom.PerformClick(),
                Sub()
                    ' The button is enabled by hand so it can be pressed with no municipality
                    ' chosen. currdb then stays "nd".
                    P.Forms.Cerca.BTTvisualizza.Enabled = True
                    P.Forms.Cerca.BTTvisualizza.PerformClick()
                End Sub)
        Uguale("Il Comune non è stato selezionato", P.Forms.main.TSS_label.Text)
        Uguale("nd", SoftMS.currdb)
    End Sub

    ' The program stops with the database that it could not use.
    Private Sub ScegliDallaLista(ByVal voce As String, ByVal stato As String, ByVal messaggio As String)
        Dim m = P.Forms.main
        Dialogo(Sub() m.TSselCom.PerformClick(),
                Sub()
                    Dim c = P.Forms.Cerca
                    c.CBdb.SelectedIndex = c.CBdb.FindStringExact(voce)
                    c.BTTvisualizza.PerformClick()
                End Sub)
        Uguale(stato, m.TSS_label.Text)
        Uguale(True, Messaggi.Any(Function(t) t.Contains(messaggio)), "messaggio")
    End Sub

    Public Sub FileCheNonEUnaBancaDati()
        ' A text file with the expected name appears in the list but cannot be opened as a
        ' database.
        IO.File.WriteAllText(IO.Path.Combine(cartella, "CdI_Tabelle_058091.mdb"), "non sono una banca dati, solo testo qualunque")
        ScegliDallaLista("Roma Roma, CdI_Tabelle_058091.mdb", "Password del database errata", "Password errata")
    End Sub

    Public Sub BancaDatiSenzaUnaTabella()
        IO.File.Copy(IO.Path.Combine(cartella, "CdI_Tabelle.mdb"), IO.Path.Combine(cartella, "CdI_Tabelle_057059.mdb"))
        ' A copy of the master with the Curve table dropped opens, but is reported as corrupt.
        SuBancaDati("CdI_Tabelle_057059.mdb", "DROP TABLE Curve")
        ScegliDallaLista("Rieti Rieti, CdI_Tabelle_057059.mdb", "Database corrotto", "corrotto")
    End Sub

End Class

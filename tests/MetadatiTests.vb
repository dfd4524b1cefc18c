Imports P = SoftMS.My.MyProject

''' <summary>
''' Each test here opens Metadati as a modal dialog via ConMetadati and checks the stored row
''' through Record.
''' </summary>
Public Class MetadatiTests

    ' Opens Metadati from main's menu and runs passi on it.
    Private Sub ConMetadati(ByVal passi As Action(Of SoftMS.Metadati))
        ' The menu click blocks while the modal form is open, so Dialogo runs passi from a timer
        ' tick and closes the form afterwards.
        Dialogo(Sub() P.Forms.main.TSMeta.PerformClick(), Sub() passi(P.Forms.Metadati))
    End Sub

    Private Function Record() As String
        SoftMS.OpenDB()
        ' Seven columns are joined with ";" and rows with "|", so "" means the table is empty and
        ' two rows would show as two "|"-separated parts.
        SoftMS.seleDB("SELECT ID_Metadato, resp_metadato_nome, scala, precisione, estensione_ovest, estensione_est, data_metadato FROM Metadati")
        Dim righe As New List(Of String)
        While SoftMS.myobjreader.Read()
            righe.Add(String.Join(";", Enumerable.Range(0, 7).Select(Function(i) SoftMS.myobjreader.GetValue(i).ToString())))
        End While
        Return String.Join("|", righe)
    End Function

    ''' <summary>
    ''' Built in the same dd/MM/yyyy form in which Record shows data_metadato.
    ''' </summary>
    Private ReadOnly oggi As String = Today.ToString("dd/MM/yyyy")

    Public Sub SalvaRiapriModificaCancella()
        ScegliComune("Lazio", "Roma", "Fiumicino")
        ConMetadati(Sub(f)
                        ' The west and north extents come prefilled from the chosen municipality.
                        Uguale("12,13", f.tbestO.Text, "ovest")
                        Uguale("41,92", f.tbestN.Text, "nord")
                        Uguale(5, f.cbscala.Items.Count, "scale")
                        f.tbResM.Text = "Mario Rossi"
                        f.tbemailResM.Text = "mario@comune.it"
                        f.tbsiteResM.Text = "www.comune.it"
                        f.tbPdato.Text = "Comune di Fiumicino"
                        f.cbscala.SelectedIndex = f.cbscala.FindStringExact("5000")
                        f.tbprec.Text = "2,5"
                        f.TSBsav.PerformClick()
                    End Sub)
        ' The ID 058120M1 is generated on save, and the east extent 12,34 is stored although it
        ' was never typed.
        Uguale("058120M1;Mario Rossi;5000;2,5;12,13;12,34;" & oggi, Record())
        ' Reopening loads the saved row; saving after an edit updates it in place, so the ID stays
        ' M1 and there is still one row.
        ConMetadati(Sub(f)
                        Uguale("058120M1", f.tbIDmeta.Text)
                        Uguale("mario@comune.it", f.tbemailResM.Text)
                        Uguale("Comune di Fiumicino", f.tbPdato.Text)
                        Uguale("5000", f.cbscala.Text)
                        Uguale("2,5", f.tbprec.Text)
                        f.tbResM.Text = "Anna Bianchi"
                        f.TSBsav.PerformClick()
                    End Sub)
        Uguale("058120M1;Anna Bianchi;5000;2,5;12,13;12,34;" & oggi, Record())
        ConMetadati(Sub(f)
                        Uguale("Anna Bianchi", f.tbResM.Text)
                        f.TSBdel.PerformClick()
                        ' Delete empties the stored fields but refills the extents from the
                        ' municipality, which also happens on the next open.
                        Uguale("", f.tbResM.Text)
                        Uguale("", f.tbIDmeta.Text)
                        Uguale("12,13", f.tbestO.Text, "ovest")
                    End Sub)
        Uguale("", Record())
        ConMetadati(Sub(f) Uguale("12,13", f.tbestO.Text, "ovest"))
        ' A municipality that the database's own list lacks leaves the extent empty.
        SoftMS.seleDB("DELETE FROM ANA_Comuni WHERE CodISTATCom = '120'")
        ConMetadati(Sub(f) Uguale("", f.tbestO.Text, "ovest senza comune"))
    End Sub

    ' A number typed with a decimal comma is stored as that number; text that is no number is refused
    ' with its message when the field is left, and nothing is stored.
    Public Sub CampiNumerici()
        ScegliComune("Lazio", "Roma", "Fiumicino")
        ConMetadati(Sub(f)
                        ' Focus is given first so that the save makes the field lose focus, where
                        ' the check runs.
                        f.tbprec.Focus()
                        f.tbprec.Text = "abc"
                        f.TSBsav.PerformClick()
                        Uguale("", f.tbprec.Text)
                    End Sub)
        ' Distinct collapses any repeats of the refusal into one text.
        Uguale("Il campo precisione deve essere numerico", String.Join("|", Messaggi.Distinct()))
        ' The refused field leaves no row behind.
        Uguale("", Record())
        ConMetadati(Sub(f)
                        f.tbestE.Focus()
                        f.tbestE.Text = "12,875"
                        f.TSBsav.PerformClick()
                    End Sub)
        ' The ID is M1 again because the refused attempt stored nothing; fields never filled come
        ' back empty between the semicolons.
        Uguale("058120M1;;;;12,13;12,875;" & oggi, Record())
        ' A sign typed first is no error while the number is still being typed.
        ConMetadati(Sub(f)
                        f.tbestN.Focus()
                        f.tbestN.Text = "-"
                        Uguale("-", f.tbestN.Text, "nord mentre si scrive")
                        f.tbestN.Text = "-5"
                        f.TSBsav.PerformClick()
                    End Sub)
        ConMetadati(Sub(f) Uguale("-5", f.tbestN.Text, "nord"))
        ' A single message is raised across the whole test: the refusal of "abc". Neither 12,875
        ' nor the leading sign raises one.
        Uguale(1, Messaggi.Count, "messaggi")
    End Sub

End Class

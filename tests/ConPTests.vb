Imports P = SoftMS.My.MyProject

''' <summary>
''' Runner invokes each public Sub here on a new instance after Nuovo has disposed every form and
''' reset the database choice and Messaggi, so each test first picks Fiumicino and then opens Con_P
''' from main's toolbar.
''' </summary>
Public Class ConPTests

    ''' <summary>
    ''' Builds a full chain of site, investigation, parameter and curve through the buttons, closes
    ''' the form, and then checks that reopening reloads every level and fills the child lists from
    ''' the selected row.
    ''' </summary>
    Public Sub SitoIndagineParametriCurva()
        ScegliComune("Lazio", "Roma", "Fiumicino")
        P.Forms.main.TSinsSP.PerformClick()
        Dim f = P.Forms.Con_P
        ' The generated site key is the 058120 prefix followed by P and a counter; with no site
        ' saved yet, the counter is 1.
        Uguale("058120P1", f.id_spu.Text)
        f.indirizzo.Text = "Via del Porto 1"
        ' Decimal commas are used because Runner sets the it-IT culture for the whole run.
        f.coord_x.Text = "12,25"
        f.coord_y.Text = "41,77"
        ' Scegli raises OnDropDown before selecting, as a user opening the list would. It throws,
        ' naming the listed entries, when the text is absent.
        Scegli(f.CBmodcoor, "Rilievo GPS")
        Scegli(f.CBmodquo, "Da DTM")
        f.BTTsalva_sito.PerformClick()
        ' Investigation IDs are typed by hand and extend the site key, and parameter IDs in turn
        ' extend the investigation's.
        f.BTTnuovo_inda.PerformClick()
        f.id_indpu.Text = "058120P1I1"
        Scegli(f.CBclaInd, "Sondaggio")
        Scegli(f.CBtipInd, "Sondaggio a carotaggio continuo")
        f.prof_top.Text = "0"
        f.prof_bot.Text = "30"
        f.BTTsalva_inda.PerformClick()
        ' Two parameters go under I1: a lithology whose value comes from CBvalore, and a numeric
        ' velocity typed into valore.
        f.BTTnuovo_para.PerformClick()
        f.id_parpu.Text = "058120P1I1L"
        Scegli(f.CBtipPar, "Litologia")
        Scegli(f.CBvalore, "Sabbia")
        f.pprof_top.Text = "0"
        f.pprof_bot.Text = "12"
        f.BTTsalva_para.PerformClick()
        f.BTTnuovo_para.PerformClick()
        f.id_parpu.Text = "058120P1I1VS"
        Scegli(f.CBtipPar, "Velocità onde S")
        f.valore.Text = "350"
        f.BTTsalva_para.PerformClick()
        ' The curve hangs under the last parameter saved, the VS one, and that is where line-free
        ' reload later finds it.
        f.BTTnuovo_curv.PerformClick()
        f.cond_curve.Text = "drenata"
        f.varx.Text = "1,5"
        f.vary.Text = "0,8"
        f.BTTsalva_curv.PerformClick()
        ' A new parameter must start with an empty curve list, because curves belong to one
        ' parameter.
        f.BTTnuovo_para.PerformClick()
        Uguale(0, f.LBCurve.Items.Count, "curve di un parametro nuovo")
        f.BTTnuovo_inda.PerformClick()
        ' Both counts are joined into one string so a single assertion covers both lower lists.
        Uguale("0|0", f.LBpara.Items.Count & "|" & f.LBCurve.Items.Count, "sotto un'indagine nuova")
        ' The second investigation is saved without depths, which a piezometric investigation
        ' allows (see ProfonditaObbligatorie).
        f.id_indpu.Text = "058120P1I2"
        Scegli(f.CBclaInd, "Indagine idrogeologica")
        Scegli(f.CBtipInd, "Piezometrica")
        f.BTTsalva_inda.PerformClick()
        f.BTTnuovo_sito.PerformClick()
        ' The counter moves from 1 to 2, and all three child lists empty under the new site.
        Uguale("058120P2", f.id_spu.Text)
        Uguale("0|0|0", String.Join("|", f.LBinda.Items.Count, f.LBpara.Items.Count, f.LBCurve.Items.Count), "sotto un sito nuovo")
        ' The second site is saved with only an address, so its coordinate and height modes stay
        ' empty on reload.
        f.indirizzo.Text = "Via della Scafa 7"
        f.BTTsalva_sito.PerformClick()
        f.BTTnuovo_inda.PerformClick()
        f.id_indpu.Text = "058120P2I1"
        Scegli(f.CBclaInd, "Indagine idrogeologica")
        Scegli(f.CBtipInd, "Piezometrica")
        f.BTTsalva_inda.PerformClick()
        f.Close()
        ' Closing must dispose the form so that P.Forms.Con_P below gives a new instance, whose
        ' values can only come from the database.
        Uguale(True, f.IsDisposed, "chiusa")

        P.Forms.main.TSBsito_P.PerformClick()
        f = P.Forms.Con_P
        Uguale("058120P1|058120P2", String.Join("|", f.LBsiti.Items.Cast(Of String)), "siti")
        f.LBsiti.SelectedIndex = 1
        ' The second site has no mode chosen, so both the code field and the combos come back
        ' empty.
        Uguale("Via della Scafa 7|||", String.Join("|", f.indirizzo.Text, f.mod_identcoord.Text, f.CBmodcoor.Text, f.CBmodquo.Text), "secondo sito")
        Uguale("058120P2I1", String.Join("|", f.LBinda.Items.Cast(Of String)), "indagini del secondo sito")
        f.LBsiti.SelectedIndex = 0
        ' Each combo shows the description while the field beside it holds the stored code, for
        ' example "Rilievo GPS" paired with GPS and "Da DTM" paired with DTM.
        Uguale("Via del Porto 1|12,25|GPS|Rilievo GPS|DTM|Da DTM", String.Join("|", f.indirizzo.Text, f.coord_x.Text, f.mod_identcoord.Text, f.CBmodcoor.Text, f.modo_quota.Text, f.CBmodquo.Text), "sito")
        Uguale("058120P1I1|058120P1I2", String.Join("|", f.LBinda.Items.Cast(Of String)), "indagini")
        Uguale("S|Sondaggio|SD|Sondaggio a carotaggio continuo|30", String.Join("|", f.classe_ind.Text, f.CBclaInd.Text, f.tipo_ind.Text, f.CBtipInd.Text, f.prof_bot.Text), "indagine")
        Uguale("058120P1I1L|058120P1I1VS", String.Join("|", f.LBpara.Items.Cast(Of String)), "parametri")
        ' For a lithology, valore holds the code (SA for Sabbia) and CBvalore is visible.
        Uguale("L|Litologia|SA|Sabbia|True", String.Join("|", f.tipo_par.Text, f.CBtipPar.Text, f.valore.Text, f.CBvalore.Text, f.CBvalore.Visible), "litologia")
        Uguale(0, f.LBCurve.Items.Count, "curve della litologia")
        f.LBpara.SelectedIndex = 1
        ' Selecting the numeric parameter hides CBvalore, shows the typed value 350, and takes the
        ' unit m/s from the type.
        Uguale("VS|Velocità onde S|350|m/s|False", String.Join("|", f.tipo_par.Text, f.CBtipPar.Text, f.valore.Text, f.umis.Text, f.CBvalore.Visible), "parametro")
        Uguale(1, f.LBCurve.Items.Count, "curve")
        Uguale("drenata|1,5|0,8", String.Join("|", f.cond_curve.Text, f.varx.Text, f.vary.Text), "curva")
    End Sub

    ' A point site saved in Fiumicino's database, shown in Con_P.
    Private Function SitoSalvato() As SoftMS.Con_P
        ScegliComune("Lazio", "Roma", "Fiumicino")
        P.Forms.main.TSinsSP.PerformClick()
        ' Saving at once stores the site with only its generated key, 058120P1, as
        ' LimitiDellaChiave confirms.
        P.Forms.Con_P.BTTsalva_sito.PerformClick()
        Return P.Forms.Con_P
    End Function

    Private Function Conta(ByVal tabella As String) As Integer
        ' The table name is concatenated into the SQL, so callers pass one of the fixed table
        ' names. The value is read from the first column of the first row.
        SoftMS.seleDB("SELECT COUNT(*) FROM " & tabella)
        SoftMS.myobjreader.Read()
        Return CInt(SoftMS.myobjreader.GetValue(0))
    End Function

    ' Sondaggio/carotaggio needs both investigation depths and, for Litologia, both parameter
    ' depths; Velocità onde S, the piezometric investigation and one with no class need none.
    Public Sub ProfonditaObbligatorie()
        Dim f = SitoSalvato()
        f.BTTnuovo_inda.PerformClick()
        f.id_indpu.Text = "I1"
        Scegli(f.CBclaInd, "Sondaggio")
        Scegli(f.CBtipInd, "Sondaggio a carotaggio continuo")
        f.BTTsalva_inda.PerformClick()
        f.prof_top.Text = "2"
        f.BTTsalva_inda.PerformClick()
        ' Validation reports one missing depth per save, top before bottom. The first save has
        ' neither depth and gives the top message; the second has top 2 and gives the bottom
        ' message; neither stores a row.
        Uguale("Il valore di profondità del top dell'indagine è obbligatorio|Il valore di profondità del bottom dell'indagine è obbligatorio", String.Join("|", Messaggi))
        Uguale(0, Conta("Indagini_puntuali"), "indagini non salvate")
        f.prof_bot.Text = "20"
        f.BTTsalva_inda.PerformClick()
        Uguale(1, Conta("Indagini_puntuali"), "indagine salvata")
        ' Messages are cleared so that the final count covers only what follows.
        Messaggi.Clear()
        f.BTTnuovo_para.PerformClick()
        f.id_parpu.Text = "PL"
        Scegli(f.CBtipPar, "Litologia")
        f.BTTsalva_para.PerformClick()
        ' A single message appears here: as for investigations, only the first missing depth is
        ' reported.
        Uguale("Il valore di profondità del top del parametro è obbligatorio", String.Join("|", Messaggi))
        ' Changing the type of the same unsaved parameter and saving again stores it without
        ' depths.
        Scegli(f.CBtipPar, "Velocità onde S")
        f.BTTsalva_para.PerformClick()
        Uguale(1, Conta("Parametri_puntuali"), "parametro senza profondità")
        f.BTTnuovo_inda.PerformClick()
        f.id_indpu.Text = "I2"
        Scegli(f.CBclaInd, "Indagine idrogeologica")
        Scegli(f.CBtipInd, "Piezometrica")
        f.BTTsalva_inda.PerformClick()
        Uguale(2, Conta("Indagini_puntuali"), "indagine senza profondità")
        ' With no class chosen no depth is required either.
        f.BTTnuovo_inda.PerformClick()
        f.id_indpu.Text = "I3"
        f.BTTsalva_inda.PerformClick()
        Uguale(3, Conta("Indagini_puntuali"), "indagine senza classe")
        ' The only message since the clear is the Litologia one, so VS, the piezometric
        ' investigation and the classless one raise none.
        Uguale(1, Messaggi.Count, "messaggi")
    End Sub

    ' A new site takes the next key only within the range in Limiti, and only when it is set.
    Public Sub LimitiDellaChiave()
        Dim f = SitoSalvato()
        Uguale(1, Conta("Sito_Puntuale"), "primo sito")
        ' A minl of 0 counts as limits not set, which gives the first of the two messages.
        SoftMS.seleDB("UPDATE Limiti SET minl = 0")
        f.BTTnuovo_sito.PerformClick()
        ' With maxp at 1, the next key, 2, exceeds the maximum, which gives the second message.
        SoftMS.seleDB("UPDATE Limiti SET maxp = 1, minl = 1")
        f.BTTnuovo_sito.PerformClick()
        Uguale("I limiti di chiave non sono stati impostati, fare prima l'operazione di amministrazione|Superato il limite massimo del valore impostato per l'ID dei Siti Puntuali", String.Join("|", Messaggi))
        Uguale("058120P1", f.id_spu.Text)
        ' After both refusals the form still shows P1 and bs_siti still holds one site.
        Uguale(1, SoftMS.bs_siti.Count, "nessun sito nuovo")
        SoftMS.seleDB("UPDATE Limiti SET maxp = 2")
        f.BTTnuovo_sito.PerformClick()
        Uguale("058120P2", f.id_spu.Text)
    End Sub

    ' The only parameter type of a class and type is filled in; lithologies take their value from
    ' the list; the unit of measure follows the type.
    Public Sub TipoEValoreDelParametro()
        Dim f = SitoSalvato()
        f.BTTnuovo_inda.PerformClick()
        f.id_indpu.Text = "I1"
        Scegli(f.CBclaInd, "Indagine idrogeologica")
        Scegli(f.CBtipInd, "Piezometrica")
        f.BTTsalva_inda.PerformClick()
        f.BTTnuovo_para.PerformClick()
        ' A piezometric investigation allows a single parameter type, so a new parameter opens
        ' with LF, Livello di falda and unit m already filled in.
        Uguale("LF|Livello di falda|m|1", String.Join("|", f.tipo_par.Text, f.CBtipPar.Text, f.umis.Text, SoftMS.myuni), "unico")
        ' The new investigation is not saved; only its class and type are changed before a new
        ' parameter is started.
        f.BTTnuovo_inda.PerformClick()
        Scegli(f.CBclaInd, "Sondaggio")
        Scegli(f.CBtipInd, "Sondaggio a carotaggio continuo")
        f.BTTnuovo_para.PerformClick()
        ' Sondaggio allows more than one type, so the type is left empty.
        Uguale("", f.tipo_par.Text, "più tipi")
        Scegli(f.CBtipPar, "Litologia di dettaglio")
        Scegli(f.CBvalore, "Argilla")
        ' A lithology stores the code (AR for Argilla) in valore with no unit, and swaps the
        ' visible control to CBvalore.
        Uguale("LID|AR||True|False", String.Join("|", f.tipo_par.Text, f.valore.Text, f.umis.Text, f.CBvalore.Visible, f.valore.Visible), "litologia")
        Scegli(f.CBtipPar, "Velocità onde S")
        Uguale("m/s|False|True", String.Join("|", f.umis.Text, f.CBvalore.Visible, f.valore.Visible), "numero")
    End Sub

End Class

Imports P = SoftMS.My.MyProject

''' <summary>
''' Tests of Con_L driven through main's menu, checking both what the form shows and what reaches
''' the database.
''' </summary>
Public Class ConLTests

    Public Sub SitoIndagineParametro()
        ScegliComune("Lazio", "Roma", "Fiumicino")
        P.Forms.main.TSinsSL.PerformClick()
        Dim f = P.Forms.Con_L
        ' The site key joins the province and municipality codes, L and a counter: the first line
        ' site of Fiumicino is 058120L1.
        Uguale("058120L1", f.id_spu.Text)
        ' Decimal values are typed with a comma and must come back unchanged when the site is
        ' reloaded below.
        f.coord_x.Text = "12,21"
        f.coord_y.Text = "41,8"
        f.bcoord_x.Text = "12,23"
        f.bcoord_y.Text = "41,81"
        f.bquota_slm.Text = "4"
        Scegli(f.CBmodcoor, "Da cartografia")
        f.BTTsalva_sito.PerformClick()
        f.BTTnuovo_inda.PerformClick()
        f.id_indpu.Text = "058120L1I1"
        Scegli(f.CBclaInd, "Indagine geofisica")
        Scegli(f.CBtipInd, "Sismica a rifrazione")
        f.BTTsalva_inda.PerformClick()
        f.BTTnuovo_para.PerformClick()
        f.id_parpu.Text = "058120L1I1VP"
        ' Sismica a rifrazione has a single parameter type, so a new parameter already has VP
        ' selected.
        Uguale("VP|Velocità onde P", f.tipo_par.Text & "|" & f.CBtipPar.Text, "unico tipo")
        f.valore.Text = "1800"
        f.pprof_top.Text = "0"
        f.pprof_bot.Text = "15"
        f.BTTsalva_para.PerformClick()
        f.BTTnuovo_inda.PerformClick()
        ' A new investigation starts with an empty parameter list.
        Uguale(0, f.LBpara.Items.Count, "parametri di un'indagine nuova")
        f.id_indpu.Text = "058120L1I2"
        Scegli(f.CBclaInd, "Indagine geofisica")
        Scegli(f.CBtipInd, "MASW")
        f.BTTsalva_inda.PerformClick()
        f.BTTnuovo_sito.PerformClick()
        ' The counter goes on within the municipality: the second site is 058120L2, and its lower
        ' lists start empty.
        Uguale("058120L2", f.id_spu.Text)
        Uguale("0|0", f.LBinda.Items.Count & "|" & f.LBpara.Items.Count, "sotto un sito nuovo")
        f.note_sito.Text = "Profilo lungo la costa"
        f.BTTsalva_sito.PerformClick()
        f.BTTnuovo_inda.PerformClick()
        f.id_indpu.Text = "058120L2I1"
        Scegli(f.CBclaInd, "Indagine geofisica")
        Scegli(f.CBtipInd, "Sismica a rifrazione")
        f.BTTsalva_inda.PerformClick()
        ' Closing disposes the form, so TSBsito_L below shows a new instance that must load
        ' everything back from the database.
        f.Close()
        Uguale(True, f.IsDisposed, "chiusa")

        P.Forms.main.TSBsito_L.PerformClick()
        f = P.Forms.Con_L
        Uguale("058120L1|058120L2", String.Join("|", f.LBsiti.Items.Cast(Of String)), "siti")
        ' Selecting the second site makes it current and reloads its single investigation.
        f.LBsiti.SelectedIndex = 1
        Uguale("Profilo lungo la costa", f.note_sito.Text)
        Uguale("058120L2I1", String.Join("|", f.LBinda.Items.Cast(Of String)), "indagini del secondo sito")
        f.LBsiti.SelectedIndex = 0
        ' The coordinate method is stored as its code CTR while the combo shows its description.
        Uguale("12,21|12,23|4|CTR|Da cartografia", String.Join("|", f.coord_x.Text, f.bcoord_x.Text, f.bquota_slm.Text, f.mod_identcoord.Text, f.CBmodcoor.Text), "sito")
        Uguale("058120L1I1|058120L1I2", String.Join("|", f.LBinda.Items.Cast(Of String)), "indagini")
        Uguale("SG|Indagine geofisica|SR|Sismica a rifrazione", String.Join("|", f.classe_ind.Text, f.CBclaInd.Text, f.tipo_ind.Text, f.CBtipInd.Text), "indagine")
        Uguale("058120L1I1VP", String.Join("|", f.LBpara.Items.Cast(Of String)), "parametri")
        ' The unit m/s follows from the parameter type VP.
        Uguale("VP|Velocità onde P|1800|m/s|15", String.Join("|", f.tipo_par.Text, f.CBtipPar.Text, f.valore.Text, f.umis.Text, f.pprof_bot.Text), "parametro")
    End Sub

    ' A line site of Fiumicino with a new investigation of the given type started.
    Private Function NuovaIndagine(ByVal tipo As String) As SoftMS.Con_L
        ScegliComune("Lazio", "Roma", "Fiumicino")
        P.Forms.main.TSinsSL.PerformClick()
        Dim f = P.Forms.Con_L
        ' The site is saved with only the key that carica_pkey_spu gave it.
        f.BTTsalva_sito.PerformClick()
        f.BTTnuovo_inda.PerformClick()
        f.id_indpu.Text = "I1"
        Scegli(f.CBclaInd, "Indagine geofisica")
        Scegli(f.CBtipInd, tipo)
        f.BTTsalva_inda.PerformClick()
        Return f
    End Function

    Private Function Parametri() As Integer
        ' Counts the saved line parameters directly in the database, not in the form's lists.
        SoftMS.seleDB("SELECT COUNT(*) FROM Parametri_lineari")
        SoftMS.myobjreader.Read()
        Return CInt(SoftMS.myobjreader.GetValue(0))
    End Function

    ' For lines the parameter depths are checked: required for the refraction's Velocità onde P.
    Public Sub ProfonditaDelParametro()
        Dim f = NuovaIndagine("Sismica a rifrazione")
        f.BTTnuovo_para.PerformClick()
        f.id_parpu.Text = "P1"
        f.pprof_top.Text = "1"
        ' With no bottom depth the save is refused with a single message and no row is written. A
        ' bottom of 9 then lets it through.
        f.BTTsalva_para.PerformClick()
        Uguale("Il valore di profondità del bottom del parametro è obbligatorio", String.Join("|", Messaggi))
        Uguale(0, Parametri(), "non salvato")
        f.pprof_bot.Text = "9"
        f.BTTsalva_para.PerformClick()
        Uguale(1, Parametri(), "salvato")
    End Sub

    ' A parameter list that starts with '-------' shows Panel9; another hides it.
    Public Sub PannelloDelleCampagne()
        Dim f = NuovaIndagine("MASW")
        ' MASW's parameter list begins with a '-------' entry, and Panel9 is shown together with
        ' Label66.
        Uguale("True|True|-------", f.Panel9.Visible & "|" & f.Label66.Visible & "|" & f.CBtipPar.GetItemText(f.CBtipPar.Items(0)), "MASW")
        f.BTTnuovo_para.PerformClick()
        f.id_parpu.Text = "P1"
        Scegli(f.CBtipPar, "Velocità onde S")
        f.BTTsalva_para.PerformClick()
        ' A MASW Velocità onde S is saved without any depth.
        Uguale(1, Parametri(), "senza profondità")
        f.BTTnuovo_inda.PerformClick()
        Scegli(f.CBclaInd, "Indagine geofisica")
        Scegli(f.CBtipInd, "Sismica a rifrazione")
        Uguale("False|False", f.Panel9.Visible & "|" & f.Label66.Visible, "rifrazione")
    End Sub

    Public Sub LimiteDeiSitiLineari()
        ScegliComune("Lazio", "Roma", "Fiumicino")
        SoftMS.OpenDB()
        ' With maxl at 1 only one line site may exist. Once the first is saved, a second new site
        ' is refused with a message, and the first stays on screen.
        SoftMS.seleDB("UPDATE Limiti SET maxl = 1")
        P.Forms.main.TSinsSL.PerformClick()
        P.Forms.Con_L.BTTsalva_sito.PerformClick()
        P.Forms.Con_L.BTTnuovo_sito.PerformClick()
        Uguale("Superato il limite massimo del valore impostato per l'ID dei Siti Lineari", String.Join("|", Messaggi))
        Uguale("058120L1", P.Forms.Con_L.id_spu.Text)
    End Sub

    ' Con_P and Con_L share ModuleDB's state: each reloads its own data when it becomes active.
    Public Sub DueFormInsieme()
        ScegliComune("Lazio", "Roma", "Fiumicino")
        P.Forms.main.TSinsSP.PerformClick()
        P.Forms.Con_P.BTTsalva_sito.PerformClick()
        P.Forms.main.TSinsSL.PerformClick()
        P.Forms.Con_L.BTTsalva_sito.PerformClick()
        ' OnActivated is protected, so it is invoked through reflection to raise Activated as a
        ' real switch of window would.
        Dim attiva = GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        attiva.Invoke(P.Forms.Con_P, {EventArgs.Empty})
        ' Con_L loaded last and left myPL at "L", so activating Con_P reloads the point data and
        ' sets myPL to "P".
        Uguale("P|058120P1", SoftMS.myPL & "|" & CStr(P.Forms.Con_P.LBsiti.Items(0)), "punti")
        P.Forms.Con_P.LBsiti.SelectedIndex = 0
        Uguale("058120P1", P.Forms.Con_P.id_spu.Text)
        ' myPL is now "P", so Con_L reloads the line data in turn.
        attiva.Invoke(P.Forms.Con_L, {EventArgs.Empty})
        Uguale("L|058120L1", SoftMS.myPL & "|" & CStr(P.Forms.Con_L.LBsiti.Items(0)), "linee")
        P.Forms.Con_L.LBsiti.SelectedIndex = 0
        Uguale("058120L1", P.Forms.Con_L.id_spu.Text)
    End Sub

End Class

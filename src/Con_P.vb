''' <summary>
''' Point sites, their investigations, parameters and curves. The work is done by the routines of
''' ModuleDB with myPL = "P"; inuller = 1 marks changes made by code, which the handlers ignore.
''' </summary>
Public Class Con_P

    Private Sub Con_P_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        carica_form()
    End Sub

    ' Con_L shares ModuleDB's routines and globals: coming back from it reloads this form's data.
    Private Sub Con_P_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Con_L sets myPL to "L" when it loads. On return, ModuleDB's shared objects must be
        ' rebuilt from the point tables before these handlers run.
        If myPL = "L" Then carica_form()
    End Sub

    ' Closing validates the boxes: an empty number that does not fit its column must not keep the
    ' form open.
    Private Sub Con_P_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel is reset to False after any failed validation of the focused box, so closing is
        ' never blocked.
        e.Cancel = False
    End Sub

    Private Sub carica_form()
        ' myPL = "P" comes first so every ModuleDB routine called afterwards works on the point
        ' tables. caricaCBmodquo is the one lookup that only points load.
        myPL = "P"
        OpenDB()
        caricaCBmodcoor()
        caricaCBmodquo()
        caricaCBclaInd()
        caricaCBvalore()
        caricaCBattmis()
        set_siti()
        carica_lista_siti(0)
        carica_inda()
        ' inuller ends at 0 whatever the loaders left in it, so user changes reach the handlers
        ' again.
        inuller = 0
    End Sub

    Private Sub carica_inda()
        set_inda()
        carica_lista_inda(0)
        ' The parameters are reloaded after the investigation list, so they always belong to the
        ' current investigation.
        carica_para()
    End Sub

    Private Sub carica_para()
        set_para()
        carica_lista_para(0)
        ' Points have a fourth level: each parameter has its own curves, reloaded whenever the
        ' parameter list is.
        carica_curve()
    End Sub

    Private Sub carica_curve()
        set_curve()
        carica_lista_curve(0)
    End Sub

    '*** Liste: il record scelto diventa quello corrente e si ricaricano i livelli sottostanti
    Private Sub LBsiti_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBsiti.SelectedIndexChanged
        If inuller <> 0 Or LBsiti.SelectedIndex < 0 Then Exit Sub
        ' Find gives the index of the row whose id_spu matches the chosen key. Setting Position
        ' makes that row the current site before the levels below are reloaded.
        bs_siti.Position = bs_siti.Find("id_spu", LBsiti.Text)
        set_sitip_obj()
        carica_inda()
        inuller = 0
    End Sub

    Private Sub LBinda_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBinda.SelectedIndexChanged
        If inuller <> 0 Or LBinda.SelectedIndex < 0 Then Exit Sub
        ' Same pattern keyed on id_indpu. The parameters, and through them the curves, follow.
        bs_inda.Position = bs_inda.Find("id_indpu", LBinda.Text)
        set_indap_obj()
        carica_para()
        inuller = 0
    End Sub

    Private Sub LBpara_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBpara.SelectedIndexChanged
        If inuller <> 0 Or LBpara.SelectedIndex < 0 Then Exit Sub
        ' Keyed on id_parpu. Choosing a parameter reloads its curves.
        bs_para.Position = bs_para.Find("id_parpu", LBpara.Text)
        set_parap_obj()
        carica_curve()
        inuller = 0
    End Sub

    Private Sub LBCurve_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBCurve.SelectedIndexChanged
        If inuller <> 0 Or LBCurve.SelectedIndex < 0 Then Exit Sub
        ' Curves are looked up by the list's SelectedValue on pkey_curve rather than by the shown
        ' text. With no level below, nothing else is reloaded and no set_*_obj call is made.
        bs_curv.Position = bs_curv.Find("pkey_curve", LBCurve.SelectedValue)
    End Sub

    '*** Combo: il codice scelto va nella casella di sola lettura che rappresentano
    Private Sub CBmodcoor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBmodcoor.SelectedIndexChanged
        If inuller = 0 And CBmodcoor.SelectedIndex > -1 Then mod_identcoord.Text = CBmodcoor.SelectedValue
    End Sub

    Private Sub CBmodquo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBmodquo.SelectedIndexChanged
        ' The code behind the shown description goes into modo_quota, as mod_identcoord gets the
        ' coordinate method's code.
        If inuller = 0 And CBmodquo.SelectedIndex > -1 Then modo_quota.Text = CBmodquo.SelectedValue
    End Sub

    Private Sub CBclaInd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBclaInd.SelectedIndexChanged
        If inuller <> 0 Or CBclaInd.SelectedIndex < 0 Then Exit Sub
        classe_ind.Text = CBclaInd.SelectedValue
        ' Clearing tipo_ind drops the type chosen under the previous class before both dependent
        ' lists are reloaded.
        tipo_ind.Text = ""
        caricaCBtipInd()
        caricaCBtipPar()
        inuller = 0
    End Sub

    Private Sub CBtipInd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBtipInd.SelectedIndexChanged
        If inuller <> 0 Or CBtipInd.SelectedIndex < 0 Then Exit Sub
        tipo_ind.Text = CBtipInd.SelectedValue
        caricaCBtipPar()
        inuller = 0
    End Sub

    Private Sub CBtipPar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBtipPar.SelectedIndexChanged
        If inuller <> 0 Or CBtipPar.SelectedIndex < 0 Then Exit Sub
        tipo_par.Text = CBtipPar.SelectedValue
        ' While inuller is 1, handlers ignore the change to CBbounds, which stays at CBtipPar's
        ' index.
        inuller = 1
        CBbounds.SelectedIndex = CBtipPar.SelectedIndex
        ' The unit comes from u_mis for points. Types "L" and "LID" take their value from
        ' CBvalore; all others use the valore box.
        umis.Text = u_mis("P")
        CBvalore.Visible = (tipo_par.Text = "L" Or tipo_par.Text = "LID")
        valore.Visible = Not CBvalore.Visible
        inuller = 0
    End Sub

    Private Sub CBvalore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBvalore.SelectedIndexChanged
        If inuller = 0 And CBvalore.SelectedIndex > -1 Then valore.Text = CBvalore.SelectedValue
    End Sub

    Private Sub CBattmis_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBattmis.SelectedIndexChanged
        If inuller = 0 And CBattmis.SelectedIndex > -1 Then attend_mis.Text = CBattmis.SelectedValue
    End Sub

    Private Sub dp_siti_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dp_siti.ValueChanged
        If inuller = 0 Then data_sito.Text = dp_siti.Text
    End Sub

    Private Sub dp_inda_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dp_inda.ValueChanged
        If inuller = 0 Then data_ind.Text = dp_inda.Text
    End Sub

    Private Sub dp_para_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dp_para.ValueChanged
        If inuller = 0 Then data_par.Text = dp_para.Text
    End Sub

    '*** Nuovi record
    Friend Sub BTTnuovo_sito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTTnuovo_sito.Click
        ' A myid of -999 from controlla_maxid means the point-site limit is reached, and no row is
        ' added.
        controlla_maxid("P")
        If myid = -999 Then Exit Sub
        ' The new row is made current before carica_pkey_spu writes its key, so the key lands in
        ' the new site.
        bs_siti.AddNew()
        bs_siti.MoveLast()
        carica_pkey_spu()
        set_sitip_obj()
        ' The new site has no investigations, parameters or curves, so the lower lists come back
        ' empty.
        carica_inda()
        Panel1.Enabled = True
        inuller = 0
    End Sub

    Private Sub BTTnuovo_inda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTTnuovo_inda.Click
        bs_inda.AddNew()
        bs_inda.MoveLast()
        carica_pkey_indpu()
        set_indap_obj()
        carica_para()
        Panel3.Enabled = True
        inuller = 0
    End Sub

    Private Sub BTTnuovo_para_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTTnuovo_para.Click
        bs_para.AddNew()
        bs_para.MoveLast()
        carica_pkey_parpu()
        set_parap_obj()
        ' A new parameter reloads the curve list, which then shows no curves.
        carica_curve()
        Panel4.Enabled = True
        inuller = 0
    End Sub

    Private Sub BTTnuovo_curv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTTnuovo_curv.Click
        ' Unlike the other levels, no set_*_obj call follows: carica_pkey_curve fills the key of
        ' the new current row and Panel6 is enabled for editing.
        bs_curv.AddNew()
        bs_curv.MoveLast()
        carica_pkey_curve()
        Panel6.Enabled = True
        inuller = 0
    End Sub

    '*** Salvataggio di ogni livello con il suo adapter
    Private Sub BTTsalva_sito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTTsalva_sito.Click
        salva_livello(bs_siti, ds_siti, da_siti, cmdB_siti)
        carica_lista_siti(0)
        inuller = 0
    End Sub

    Private Sub BTTsalva_inda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTTsalva_inda.Click
        Dim mycheck As Boolean
        ' For points the investigation itself is checked, by class and type alone. A True mycheck
        ' stops the save.
        check_top_bottom(mycheck, "P", CBclaInd.Text, CBtipInd.Text)
        If mycheck Then Exit Sub
        salva_livello(bs_inda, ds_inda, da_inda, cmdB_inda)
        carica_lista_inda(0)
        inuller = 0
    End Sub

    Private Sub BTTsalva_para_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTTsalva_para.Click
        Dim mycheck As Boolean
        ' The parameter save repeats the investigation-level check, then runs the one that adds
        ' the parameter type. Either one setting mycheck stops the save.
        check_top_bottom(mycheck, "P", CBclaInd.Text, CBtipInd.Text)
        If mycheck Then Exit Sub
        check_top_bottom(mycheck, "P", CBclaInd.Text, CBtipInd.Text, CBtipPar.Text)
        If mycheck Then Exit Sub
        salva_livello(bs_para, ds_para, da_para, cmdB_para)
        carica_lista_para(0)
        inuller = 0
    End Sub

    Private Sub BTTsalva_curv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTTsalva_curv.Click
        ' Curves are saved with their own adapter and command builder. Reloading the list shows a
        ' new curve's key.
        salva_livello(bs_curv, ds_curv, da_curv, cmdB_curv)
        carica_lista_curve(0)
        inuller = 0
    End Sub

End Class

''' <summary>
''' Main window's menu: Cerca and Metadati open as modal dialogs and are disposed on close, so the
''' next click gets a fresh default instance, while Con_P and Con_L open modeless. The insert
''' commands show the site form and then call its Friend BTTnuovo_sito_Click, so it opens on a new
''' site.
''' </summary>
Public Class main

    Private Sub TSselCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSselCom.Click
        Cerca.ShowDialog()
        Cerca.Dispose()
    End Sub

    Private Sub TSMeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMeta.Click
        Metadati.ShowDialog()
        Metadati.Dispose()
    End Sub

    Private Sub TSBsito_P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBsito_P.Click
        Con_P.Show()
    End Sub

    ' The form opens with a new point site started.
    Private Sub TSinsSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSinsSP.Click
        Con_P.Show()
        Con_P.BTTnuovo_sito_Click(sender, e)
    End Sub

    Private Sub TSBsito_L_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBsito_L.Click
        Con_L.Show()
    End Sub

    ' The form opens with a new line site started.
    Private Sub TSinsSL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSinsSL.Click
        Con_L.Show()
        Con_L.BTTnuovo_sito_Click(sender, e)
    End Sub

End Class

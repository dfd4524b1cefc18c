Public Class main

    Private Sub TSselCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSselCom.Click
        Cerca.ShowDialog()
        Cerca.Dispose()
    End Sub

    Private Sub TSMeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMeta.Click
        Metadati.ShowDialog()
        Metadati.Dispose()
    End Sub

End Class

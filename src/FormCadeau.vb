''' <summary>
''' Form whose list selection-change handler is empty, so selecting an entry does nothing.
''' </summary>
Public Class FormCadeau
    Private Sub Obj_Liste_Historique_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Historique.SelectedIndexChanged

    End Sub
End Class

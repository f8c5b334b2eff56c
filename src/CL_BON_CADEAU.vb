''' <summary>
''' One gift voucher of the list: CL_BONS.JSON_GET fills it, Appliquer_Filtre marks it, Afficher
''' shows it.
''' </summary>
Public Class CL_BON_CADEAU
    Public Tag As String = ""
    Public Date_Achat As Date
    Public Source As String = ""
    Public Utilise As Boolean = False
    Public Perime As Boolean = False
    Public Supprime As Boolean = False
    Public Filtrer As Boolean = False
    Public Commentaire_Short As String = ""
    Public Commentaire As New List(Of String)

    Public Sub New(_date_achat As Date)
        Date_Achat = _date_achat
    End Sub
End Class

''' <summary>
'''     Fiche de soins
'''     Contient les propriétés de la fiche de soins, les séances et les produits
''' </summary>
Public Class Cl_FicheCorps

    Public Id As Integer = 0
    Public Date_Creation As String = ""
    Public Nom_Prenom As String = ""
    Public Liste_Soins As String = ""
    Public NbSeance As Integer = 0
    Public Paiement As String = ""
    Public Programme As String = ""
    Public Commentaire As String = ""

    Public SEANCES As New List(Of Cl_Seance)
    Public PRODUITS As New List(Of Cl_Produit)


    ''' <summary>
    '''     Réindexation des séances
    ''' </summary>
    Private Sub Reindexation_Seances()
        ' Ids are 1-based and follow list order, so after a removal they stay contiguous. Example:
        ' removing Id 2 from sessions 1, 2, 3 leaves the old 3 renumbered as 2.
        Dim cpt As Integer = 1
        For Each s As Cl_Seance In SEANCES
            s.Id = cpt
            cpt += 1
        Next
    End Sub


    ''' <summary>
    '''     Suppression d'une séance par son Id.
    '''     Renvoie vrai si réussite.
    '''     Renvoie faux si échec.
    ''' </summary>
    Public Function Supprime_Seance(ByVal _id As Integer) As Boolean

        For cpt As Integer = 0 To SEANCES.Count - 1
            If SEANCES(cpt).Id = _id Then
                ' Returns right after the removal because the For upper bound was computed before
                ' the list shrank. Going on would index past the end.
                SEANCES.RemoveAt(cpt)
                Reindexation_Seances()
                Return True
            End If
        Next
        ' False when no session has this Id, including on an empty list. The list is left
        ' unchanged.
        Return False
    End Function

    ''' <summary>
    '''     Réindexation des produits
    ''' </summary>
    Private Sub Reindexation_Produits()
        ' Same 1-based renumbering as sessions. The dialog numbers a new product as Count + 1 and
        ' relies on it.
        Dim cpt As Integer = 1
        For Each s As Cl_Produit In PRODUITS
            s.Id = cpt
            cpt += 1
        Next
    End Sub

    ''' <summary>
    '''     Suppression d'un produit par son Id.
    '''     Renvoie vrai si réussite.
    '''     Renvoie faux si échec.
    ''' </summary>
    Public Function Supprime_Produit(ByVal _id As Integer) As Boolean

        For cpt As Integer = 0 To PRODUITS.Count - 1
            If PRODUITS(cpt).Id = _id Then
                ' Removal and renumbering happen together, so an Id held elsewhere may now point
                ' to a different product.
                PRODUITS.RemoveAt(cpt)
                Reindexation_Produits()
                Return True
            End If
        Next
        ' False when no product matches or the list is empty. Nothing is removed.
        Return False

    End Function

    ''' <summary>
    '''     Classe Séance
    ''' </summary>
    <Serializable>
    Public Class Cl_Seance
        Public Id As Integer = 0
        Public Id_Fiche As Integer = 0
        Public Date_Creation As String = ""
        Public Operateur As String = ""
        Public Reglages As String = ""
        Public Commentaire As String = ""
        Public Graph As Zones = New Zones
    End Class

    ''' <summary>
    '''     Classe produit
    ''' </summary>
    Public Class Cl_Produit
        Public Id As Integer = 0
        Public Id_Fiche As Integer = 0
        Public Produit As String = ""
        Public Vendu As Boolean = False
        Public Date_Creation As String = ""
        Public Operateur As String = ""
    End Class

    ''' <summary>
    '''     Classe des zones sur le corps
    ''' </summary>
    <Serializable>
    Public Class Zones
        Public Zone_Id As Integer = 0
        Public X As Integer = 0
        Public Y As Integer = 0
        Public Diametre As Integer = 100
        Public Couleur As Drawing.Color = Color.Green
    End Class


End Class

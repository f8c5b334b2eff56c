Imports Newtonsoft.Json
Imports System.Net.Sockets
Imports System.IO.Ports
Imports Microsoft.Win32

Public Class Form_Historique

    Private _MOTEUR              As CL_Moteur

    Private lvwColumnSorter_Historique_Liste As ListViewColumnSorter

    Public Sub New(ByRef _m As CL_Moteur)
        InitializeComponent()
        _MOTEUR = _m
        ListViewColumnSorter._Initialiser(Obj_Liste_Historique, lvwColumnSorter_Historique_Liste)
    End Sub

    Private Sub HISTORIQUE_Obj_Liste_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Liste_Historique.ColumnClick
        ListViewColumnSorter._ClicColonne(Obj_Liste_Historique, lvwColumnSorter_Historique_Liste, e)
    End Sub


    Private Sub Obj_Liste_Historique_SizeChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Historique.SizeChanged
        'REDIMENTIONNE LES COLONNES DE LA LISTVIEW POUR REMPLIR LE FONT
        Dim TableauLargeurColonneRelative(4) As COLONNE_WIDTH
        TableauLargeurColonneRelative(0) = New COLONNE_WIDTH(25, True, -1)
        TableauLargeurColonneRelative(1) = New COLONNE_WIDTH(120, True, -1)
        TableauLargeurColonneRelative(2) = New COLONNE_WIDTH(100, True, -1)
        TableauLargeurColonneRelative(3) = New COLONNE_WIDTH(300, False, -1)
        TableauLargeurColonneRelative(4) = New COLONNE_WIDTH(90, True, -1)
        COLONNES_REDIM.CALCUL(TableauLargeurColonneRelative, Obj_Liste_Historique)
    End Sub


    Private Sub Obj_Liste_Historique_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Historique.SelectedIndexChanged

    End Sub

End Class

Public Class ListViewColumnSorter
    Implements System.Collections.IComparer

    Private ColumnToSort As Integer ' Spécifie le numéro de la colonne à trier.
    Private OrderOfSort As SortOrder ' Spécifie l'ordre de tri.
    Private ObjectCompare As CaseInsensitiveComparer ' Objet de comparaison

    ' Classe constructeur. Initialise la colonne numéro zéro comme colonne de tri.
    Public Sub New()
        ColumnToSort = 0
        OrderOfSort = SortOrder.None
        ObjectCompare = New CaseInsensitiveComparer()
    End Sub

    ' Cette méthode est héritée de l'interface IComparer. C'est là que se produit la réelle comparaison.
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim CompareResult As Integer
        Dim ListviewX As ListViewItem
        Dim ListviewY As ListViewItem

        ' Convertit l'objet en un objet ListViewItem.
        ListviewX = DirectCast(x, ListViewItem)
        ListviewY = DirectCast(y, ListViewItem)

        ' Compare les deux éléments.
        If ListviewX.SubItems.Count = ListviewY.SubItems.Count Then
            ' Numbers are compared by value only when both cells parse as numbers, so "9" comes
            ' before "10". A mixed pair falls back to a case-insensitive text comparison.
            If (IsNumeric(ListviewX.SubItems(ColumnToSort).Text) And IsNumeric(ListviewY.SubItems(ColumnToSort).Text)) Then
                CompareResult = ObjectCompare.Compare(CType(ListviewX.SubItems(ColumnToSort).Text, System.Double), CType(ListviewY.SubItems(ColumnToSort).Text, System.Double))
            Else
                CompareResult = ObjectCompare.Compare(ListviewX.SubItems(ColumnToSort).Text, ListviewY.SubItems(ColumnToSort).Text)
            End If

        End If

        ' Calcule la valeur de retour de la comparaison en fonction de l'ordre de tri.
        If OrderOfSort = SortOrder.Ascending Then
            ' Retourne le résultat normal de la comparaison car elle est triée par ordre croissant.
            Return CompareResult
        ElseIf OrderOfSort = SortOrder.Descending Then
            ' Renvoie le résultat négatif de la comparaison car elle est dans l'ordre décroissant.
            Return (-CompareResult)
        Else
            ' Renvoie '0' pour les deux éléments alors qu'ils sont égaux.
            Return 0
        End If
    End Function

    ' Spécifie le numéro de la colonne à laquelle se rapporte l'action du click.
    Public Property SortColumn() As Integer
        Set(ByVal Value As Integer)
            ColumnToSort = Value
        End Set
        Get
            Return ColumnToSort
        End Get
    End Property

    ' Spécifie l'ordre de tri désiré par ordre de la liste.
    Public Property Order() As SortOrder
        Set(ByVal Value As SortOrder)
            OrderOfSort = Value
        End Set
        Get
            Return OrderOfSort
        End Get
    End Property

    Public Shared Sub _Initialiser(ByRef listeView As ListView, ByRef lvwColumnSorter As ListViewColumnSorter)
        lvwColumnSorter = New ListViewColumnSorter()
        listeView.ListViewItemSorter = lvwColumnSorter
    End Sub

    Public Shared Sub _ClicColonne(ByRef listeView As ListView, ByRef lvwColumnSorter As ListViewColumnSorter, ByVal e As ColumnClickEventArgs)
        ' The sorter starts on column 0 with Order None. A first click on column 0 therefore
        ' reaches the else branch and gives Ascending.
        If Not (e.Column = lvwColumnSorter.SortColumn) Then
            ' Réinitialiser le sens de recherche à 'croissant'
            lvwColumnSorter.SortColumn = e.Column
            ' Any newly chosen column always starts ascending. Clicking the same column again
            ' toggles the direction.
            lvwColumnSorter.Order = SortOrder.Ascending
        Else
            ' Déterminer le sens de tri
            If lvwColumnSorter.Order = SortOrder.Ascending Then
                ' Lire le sens de tri précédent pour le déterminer inverser
                lvwColumnSorter.Order = SortOrder.Descending
            Else
                lvwColumnSorter.Order = SortOrder.Ascending
            End If
        End If

        ' Exécution du sort
        listeView.Sort()
    End Sub

End Class

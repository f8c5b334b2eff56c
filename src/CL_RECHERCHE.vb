''' <summary>
''' Matches search words against the fields of one list row and colours the sub-items that match.
''' </summary>
Public Class CL_RECHERCHE

    Dim liste_de_mots As New List(Of String)
    Dim recherche_complete As New List(Of Integer)
    Dim recherche_partielle As New List(Of Integer)
    Dim champs() As String

    ''' <summary>
    ''' The text is trimmed, lower-cased and split on each separator. If it is empty, the word list
    ''' stays empty and Verification returns True for every row, as there is no word to find.
    ''' </summary>
    Sub New(_texte_a_chercher)

        Dim texte As String = Trim(_texte_a_chercher).ToLower

        If texte.Length > 0 Then

            Dim liste_separateurs() As String = New String() {"+", " ", ";", ","}
            Dim liste_resultat() As String = texte.Split(liste_separateurs, StringSplitOptions.RemoveEmptyEntries)
            For Each resultat As String In liste_resultat
                If (Not liste_de_mots.Contains(resultat)) Then liste_de_mots.Add(resultat)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Lower-cases the caller's array in place. This must run before Verification, which reads
    ''' champs.
    ''' </summary>
    Sub Initialisation(_liste_champs As String())

        champs = _liste_champs
        For i As Integer = 0 To champs.Count - 1 : champs(i) = Trim(champs(i).ToLower) : Next

    End Sub

    Function Verification() As Boolean

        recherche_complete = New List(Of Integer)
        recherche_partielle = New List(Of Integer)
        Dim nb_mots_trouves As Integer = 0

        If liste_de_mots.Count > 0 Then

            'RECHERCHE COMPLETE
            For i As Integer = 0 To (champs.Count - 1)
                ' A full match needs the whole field to equal a word. Empty fields never match.
                If champs(i) <> "" And liste_de_mots.Contains(champs(i)) Then
                    recherche_complete.Add(i)
                End If
            Next

            'RECHERCHE PARTIELLE
            For Each element_recherche As String In liste_de_mots
                Dim nb_avant As Integer = recherche_partielle.Count
                For i As Integer = 0 To (champs.Count - 1)
                    ' An index is added once per word that hits it, for Colorie. For example, words
                    ' "a" and "b" with field "ab" add index 0 twice.
                    If champs(i) <> "" And champs(i).Contains(element_recherche) Then
                        recherche_partielle.Add(i)
                    End If
                Next
                If recherche_partielle.Count > nb_avant Then nb_mots_trouves += 1
            Next
        End If

        ' The row matches when every word is found in at least one field.
        Return nb_mots_trouves = liste_de_mots.Count

    End Function

    Sub Colorie(ByRef _element_liste As ListViewItem)

        With _element_liste

            ' Without this, the sub-item BackColor values are ignored and the item's style is
            ' drawn.
            .UseItemStyleForSubItems = False

            For Each index As Integer In recherche_partielle : .SubItems(index).BackColor = Color.LightCoral : Next
            ' Green is painted after coral, so a field that matches both fully and partly ends up
            ' green.
            For Each index As Integer In recherche_complete : .SubItems(index).BackColor = Color.LightGreen : Next

        End With

    End Sub

End Class

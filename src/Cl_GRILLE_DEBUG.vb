' Builds a text table and prints it to the debug output. Columns are declared first, and the
' constructor adds a row-number column. Each row is started by ADD_LIGNE or ADD_VALEURS and filled
' left to right by ADD_VALEUR, which pads each cell through FORMAT_TXT as it is stored. SHOW
' prints the header between dashed lines, then the stored rows.
Imports System.Windows.Forms

Public Class CL_GRILLE_DEBUG
    Private COLS As New List(Of COLONNE)
    Private LIGS As List(Of List(Of String))
    Public Sub New()
        ADD_COL(" TEST ", ENUM_Alignement.Centre)
        LIGS = New List(Of List(Of String))
    End Sub
    Public Enum ENUM_Alignement
        Gauche
        Centre
        Droite
    End Enum
    Public Class COLONNE
        Public texte As String
        Public alignement As ENUM_Alignement
        Public longueur As Integer
        Public Sub New(_txt As String, _align As ENUM_Alignement, Optional _longueur As Integer = -1)
            ' An empty title with no width given still gets width 3.
            If _txt = "" And _longueur = -1 Then _longueur = 3
            texte = _txt
            alignement = _align
            If _longueur = -1 Then
                longueur = Len(texte)
            Else
                longueur = _longueur
            End If
        End Sub
    End Class
    Public Sub ADD_COL(_txt As String, _align As ENUM_Alignement, Optional _longueur As Integer = -1)
        COLS.Add(New COLONNE(_txt, _align, _longueur))
    End Sub
    Public Sub ADD_LIGNE()
        LIGS.Add(New List(Of String))
        ' The first cell of each row is its 1-based row number.
        ADD_VALEUR(LIGS.Count.ToString)
    End Sub
    Public Sub ADD_VALEUR(txt As String)
        Dim index_ligne = LIGS.Count - 1
        ' The target column is the one after the cells already in the last row, so a row must be
        ' started before any value is added.
        Dim index_colid = LIGS(index_ligne).Count
        Dim colalign = COLS(index_colid).alignement
        Dim collongueur = COLS(index_colid).longueur
        If LIGS(index_ligne).Count < COLS.Count Then
            LIGS(index_ligne).Add(FORMAT_TXT(txt, colalign, collongueur))
        Else
            Throw New Exception("Dépassement. Trop de valeurs.")
        End If
    End Sub
    Public Sub ADD_VALEURS(valeurs As List(Of String))
        ADD_LIGNE()
        For Each txt As String In valeurs
            ADD_VALEUR(txt)
        Next
    End Sub
    Public Sub SHOW()
        ' Blank lines set each printout apart from earlier output.
        For i = 0 To 5
            Debug.Print("")
        Next
        Dim ligne As String = "|"
        Dim trait As String = ""

        For Each col As COLONNE In COLS
            ligne = ligne & col.texte & "|"
        Next

        ' The dashed rule is as long as the header line.
        For i = 1 To Len(ligne)
            trait = trait & "-"
        Next

        Debug.Print(trait)
        Debug.Print(ligne)
        Debug.Print(trait)


        For Each lig As List(Of String) In LIGS
            ligne = "|"
            For Each col As String In lig
                ligne = ligne & col & "|"
            Next
            Debug.Print(ligne)
        Next

        Debug.Print(trait)

    End Sub
    Public Function FORMAT_TXT(txt As String, alignement As ENUM_Alignement, longueur As Integer)
        If txt Is Nothing Then txt = "NULL"

        Dim r As String = ""

        ' Text longer than the column keeps its first longueur - 4 characters plus "...", so
        ' "ABCDEFGH" in width 6 gives " AB...". Three characters or fewer become a single space.
        If Len(txt) > longueur Then
            r = " " & Mid(txt, 1, Math.Max(longueur - 4, 0)) & IIf(Len(txt) > 3, "...", "")
        ElseIf Len(txt) = longueur Then
            ' Text exactly as wide as the column only gets a leading space.
            r = " " & txt
        Else
            Select Case alignement
                Case ENUM_Alignement.Gauche
                    txt = " " & txt
                    ' At width 6, "AB" becomes " AB" followed by four spaces.
                    r = txt & Space(longueur - Len(txt) + 1)
                Case ENUM_Alignement.Centre
                    ' At width 6, "AB" gives g = 2 and two spaces on each side. An odd gap of 3
                    ' gives 1.5, which the Integer conversion rounds to 2, leaving 1 space on the
                    ' right.
                    Dim g As Integer = Math.Abs((longueur - Len(txt)) / 2)
                    r = Space(g) & txt & Space(longueur - Len(txt) - g)
                Case ENUM_Alignement.Droite
                    txt = txt & " "
                    ' The trailing space counts toward the width, so at width 6 "AB" becomes three
                    ' spaces followed by "AB ".
                    Dim d As Integer = longueur - Len(txt)
                    r = Space(d) & txt
            End Select
        End If

        Return r
    End Function
End Class

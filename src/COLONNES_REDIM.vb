' Fits a ListView's columns to its width: locked widths are set aside, unlocked widths scale by
' one shared ratio, and the results are written back from column 1 on.
Imports System.Windows.Forms

Public Module COLONNES_REDIM
    Sub CALCUL(ByRef _liste_colonnes() As COLONNE_WIDTH, ByRef _liste As ListView)
        Dim _width_total As Integer = 20
        Dim _width_bloque As Integer = 0
        Dim _coeff As Double


        For i = 0 To _liste_colonnes.Count - 1
            If _liste_colonnes(i).bloque Then
                _width_bloque = _width_bloque + _liste_colonnes(i).valeur
            Else
                _width_total = _width_total + _liste_colonnes(i).valeur
            End If
        Next

        ' The starting 20 keeps the divisor above zero; locked 100, unlocked 180 and width 520
        ' give (520 - 100) / 200 = 2.1.
        _coeff = (_liste.Width - _width_bloque) / _width_total



        For i = 1 To _liste_colonnes.Count - 1
            With _liste_colonnes(i)
                .valeur = .valeur * _coeff
                _liste.Columns(i).Width = _liste_colonnes(i).valeur
            End With


        Next
    End Sub
End Module

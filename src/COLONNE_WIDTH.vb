Public Class COLONNE_WIDTH
    Public bloque As Boolean = True
    Private _val As Integer = 0
    Public minimum As Integer = 0
    Public Sub New(_m As Integer, Optional _b As Boolean = True, Optional _v As Integer = -1)
        minimum = _m
        _val = _v
        bloque = _b
    End Sub
    ''' <summary>
    ''' Reads never go below minimum, and writes are ignored while bloque is True, so a locked
    ''' column keeps the width it was created with.
    ''' </summary>
    Public Property valeur As Integer
        Get
            If _val < minimum Then _val = minimum
            Return _val
        End Get
        Set(value As Integer)
            If bloque = False Then
                If value < minimum Then
                    _val = minimum
                Else
                    _val = value
                End If
            End If
        End Set
    End Property
End Class

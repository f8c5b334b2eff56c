''' <summary>
''' Decides whether a client's subscription is active from the systeme text and two date strings.
''' Est_Actif derives a type and an inactive flag from systeme and turns the dates into day counts
''' against today. It passes these to _PROG_ABONNEMENT_VALIDE, and the client is active only when
''' that call returns no messages.
''' </summary>
Public Class CL_CLIENT
    Public id As String = ""
    Public nom As String = ""
    Public prenom As String = ""
    Public adresse As String = ""
    Public telephone As String = ""
    Public date_creation As String = ""
    Public date_expiration As String = ""
    Public systeme As String = ""
    Public commentaire As String = ""
    Public defaut_paiement As Boolean = False
    Public cadeau As String = ""
    ''' <summary>
    ''' ANT12 = 1 shares ANT's value, which makes ANT6 2 and PART 3, with PLV 0.
    ''' </summary>
    Public Enum _TypeAbonn
        PLV
        ANT      'Ancien : 12 mois
        ANT12 = 1
        ANT6     'Ancien : 6 mois
        PART     'Partenariat
    End Enum
    ''' <summary>
    ''' Each failed rule adds its own message, so several can return together; zero days on either
    ''' count still passes.
    ''' </summary>
    Public Function _PROG_ABONNEMENT_VALIDE(_NbJoursAvantExpiration As Long, _NbJoursAbonnés As Long, _plv As Boolean, _actif As Boolean, _defautpaiement As Boolean) As List(Of String)
        Dim erreurs As New List(Of String)
        If Not _actif Then erreurs.Add("Compte désactivé")
        If _defautpaiement Then erreurs.Add("Défaut de paiement")
        If _NbJoursAvantExpiration < 0 Then erreurs.Add("Abonnement expiré")
        If _NbJoursAbonnés < 0 Then erreurs.Add("Abonnement épuisé")
        Return erreurs
    End Function
    Public Function Est_Actif() As Boolean
        Est_Actif = True
        Try
            Dim actif As Boolean = True
            Dim typeabo As _TypeAbonn = _TypeAbonn.ANT
            ' ANT6 is tested first because any text containing ANT6 also contains ANT; PLV and
            ' PART come later and override, so "ANT6 PART" ends as PART.
            If systeme.Contains("ANT6") Then
                typeabo = _TypeAbonn.ANT6
            ElseIf systeme.Contains("ANT") Then
                typeabo = _TypeAbonn.ANT
            End If
            If systeme.Contains("PLV") Then typeabo = _TypeAbonn.PLV
            If systeme.Contains("PART") Then typeabo = _TypeAbonn.PART
            If systeme.Contains("INACTIF") Then
                actif = False
            Else
                actif = True
            End If

            'VERIFIER SI L'ABONNEMENT EST VALIDE
            Dim abon_VALIDE As Boolean = False
            ' Payment default only counts for PLV; any other type leaves the motive empty, so no
            ' payment error arises.
            Dim motif_paiement As String = IIf(defaut_paiement = "0" Or typeabo <> _TypeAbonn.PLV, "", "(DEFAUT PAIEMENT) ")
            ' If either date fails to parse, abon_VALIDE stays False and the client is inactive.
            If IsDate(date_creation) And IsDate(date_expiration) Then
                'verifier la date du jour au lieu sytem
                Dim NbJoursAvantExpiration As Long = DateDiff(DateInterval.Day, CDate(Date.Now.ToShortDateString), CDate(Me.date_expiration))
                Dim NbJoursAbonnés As Long = DateDiff(DateInterval.Day, CDate(Me.date_creation), CDate(Date.Now.ToShortDateString))

                Dim res As List(Of String) = _PROG_ABONNEMENT_VALIDE(NbJoursAvantExpiration, NbJoursAbonnés, typeabo = _TypeAbonn.PLV, actif, motif_paiement <> "")
                If res.Count > 0 Then
                    abon_VALIDE = False
                Else
                    abon_VALIDE = True
                End If
            End If
            If Not abon_VALIDE Then
                Est_Actif = False
            End If
        Catch ex As Exception
            Est_Actif = False
            DEBUG_EXTRACT(System.Reflection.MethodBase.GetCurrentMethod(), ex)
        End Try
    End Function
End Class

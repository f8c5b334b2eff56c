' Manages client records: it reads and writes clients, their comments and their gifts through JSON
' requests to server scripts, and fills the client form and its list views from the answers. Each
' request is a dictionary of fields posted through Fct_Outils.HTTP_Requete_JSON to
' MOTEUR.serveurUrl plus a script name, and the answer's RESULTAT nb count is checked before any
' data is used. A cached LISTE of CL_CLIENT, refetched at most once every 30 minutes, feeds both
' the full list and the search list. Validity is decided in one place,
' Retourne_Details_Invalidite_Client, which the form check, the list and the record view each call
' with their own day counts. Most public methods catch every exception and pass it to
' Fct_Outils.DEBUG_EXTRACT, so a failure can leave the form partly updated.
Imports System.Reflection

Public Class CL_CLIENTS

    ''' <summary>
    ''' Main window whose Obj_Conteneur_Principal hosts the client frame and whose Obj_Eti_Info
    ''' label receives the list totals.
    ''' </summary>
    Private _FORM_MAIN As FormMain
    ''' <summary>
    ''' Engine given at construction; it supplies the server base URL, the loading indicator and the
    ''' comment display.
    ''' </summary>
    Private MOTEUR As CL_Moteur
    ''' <summary>
    ''' Client form built in the constructor; nearly every method reads its fields and writes
    ''' results back into it.
    ''' </summary>
    Public FORM As Form_Clients

    ''' <summary>
    ''' Totals for the status text. nb_Clients_Caches is counted during the fetch, and the other
    ''' three are recomputed on each full list display.
    ''' </summary>
    Private nb_Clients As Integer = 0
    Private nb_Clients_Caches As Integer = 0
    Private nb_Clients_Valides As Integer = 0
    Private nb_Clients_Invalides As Integer = 0
    ''' <summary>
    ''' Clients from the last full fetch, minus those marked !SUPP!; the search list reads only this
    ''' cache.
    ''' </summary>
    Public LISTE As New List(Of CL_CLIENT)
    ''' <summary>
    ''' Seconds-since-midnight stamp of the last fetch. Starting at Double.MaxValue makes the first
    ''' throttle test fail, so the first call always fetches.
    ''' </summary>
    Public Timer_Synchronisation As Double = Double.MaxValue

    ''' <summary>
    ''' Sends a gift update for the client code in the tag field. The server's nb decides the
    ''' message: 1 means recorded, 2 means cancelled, and anything else shows an error naming the
    ''' code.
    ''' </summary>
    Public Sub Mise_A_Jour()
        Try

            'On montre le chargement
            MOTEUR.Montrer_Chargement("[CADEAUX][MISE A JOUR] - Initialisation")

            '_____________________________________________
            'Appliquer un cadeau

            Dim datas As New Dictionary(Of String, Object)
            datas.Add("CD", "CD_PLACEHOLDER")
            datas.Add("Methode", "update")
            datas.Add("Id", Trim(FORM.CLIENTS_Obj_Zt_TagCode.Text))
            ' Month-year stamp with a zero-padded month: month 3 gives "03-" followed by the year,
            ' month 11 gives "11-" followed by the year.
            datas.Add("Date_Creation", IIf(Date.Now.Month < 10, "0", "") & Date.Now.Month & "-" & Date.Now.Year)

            'On envoi la commande sql d'ajout
            Dim _json = Fct_Outils.HTTP_Requete_JSON(MOTEUR.serveurUrl & "cadeaux_json.php", datas)
            If _json("RESULTAT")("nb") = "1" Then
                MsgBox("Le cadeau a été enregistré.", vbInformation, "Renrerio")
            ElseIf _json("RESULTAT")("nb") = "2" Then
                MsgBox("Le cadeau a été annulé.", vbInformation, "Renrerio")
            Else
                MsgBox("Le cadeau n'a pas été modifié. Code erreur (" & Trim(FORM.CLIENTS_Obj_Zt_TagCode.Text) & ")", MsgBoxStyle.Critical, "Renrerio")
            End If

            'On cache le chargement
            MOTEUR.Cacher_Chargement("[CADEAUX][MISE A JOUR] - Finalisation")

        Catch ex As Exception
            ' Any exception ends the method here without reaching Cacher_Chargement, so the
            ' loading indicator stays as Montrer_Chargement left it.
            Fct_Outils.DEBUG_EXTRACT(MethodInfo.GetCurrentMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills obj_liste with the gifts of the client in the tag field, one row per gift: an empty
    ''' first column, then use date, creation date, IP and comment. The list is cleared before the
    ''' request, so a failed request leaves it empty.
    ''' </summary>
    Public Sub Afficher_Liste(ByRef obj_liste As ListView)
        Try
            'On montre le chargement
            MOTEUR.Montrer_Chargement("[CADEAUX][MISE A JOUR] - Initialisation")

            'On vide la liste
            obj_liste.Items.Clear()

            '_____________________________________________

            Dim datas As New Dictionary(Of String, Object)
            datas.Add("CD", "CD_PLACEHOLDER")
            datas.Add("Methode", "get")
            datas.Add("id_client", Trim(FORM.CLIENTS_Obj_Zt_TagCode.Text))
            Dim _json = Fct_Outils.HTTP_Requete_JSON(MOTEUR.serveurUrl & "cadeaux_json.php", datas)
            ' Rows are added only when the server counts at least one gift; with nb 0 the cleared
            ' list stays empty.
            If _json("RESULTAT")("nb") > 0 Then
                For Each _c In _json("CADEAU")
                    Dim itm As ListViewItem = obj_liste.Items.Add("")
                    itm.SubItems.Add(_c("Date_Utilisation").ToString)
                    itm.SubItems.Add(_c("Date_Creation").ToString)
                    itm.SubItems.Add(_c("IP").ToString)
                    itm.SubItems.Add(_c("Commentaire").ToString)
                    itm = Nothing
                Next
            End If

            'On cache le chargement
            MOTEUR.Cacher_Chargement("[CADEAUX][MISE A JOUR] - Finalisation")

        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(MethodInfo.GetCurrentMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Posts the comment box text as a new comment tied to the client code in the tag field. When
    ''' nb is 1, it clears the box and reloads the record so the comment list shows the new entry.
    ''' </summary>
    Public Sub Ajouter_un_commentaire()
        Try
            '_____________________________________________
            'Creation du commentaire sql

            Dim datas As New Dictionary(Of String, Object)
            datas.Add("CD", "CD_PLACEHOLDER")
            datas.Add("Methode", "insert")
            ' The client code goes as Id_Categorie with Categorie 0, and Afficher_Fiche_Client
            ' reads comments back under the same Id_Categorie key.
            datas.Add("Id_Categorie", Trim(FORM.CLIENTS_Obj_Zt_TagCode.Text))
            datas.Add("Categorie", 0)
            datas.Add("Description", Trim(FORM.Obj_Zt_Commentaire.Text))
            datas.Add("Etat_Commentaire", 1)
            datas.Add("Source", 0)
            datas.Add("Employe", "")

            'On envoi la commande sql d'ajout
            Dim _json = Fct_Outils.HTTP_Requete_JSON(MOTEUR.serveurUrl & "commentaires_json.php", datas)
            If _json("RESULTAT")("nb") = "1" Then
                FORM.Obj_Zt_Commentaire.Text = ""
                ' Reloads with display on and scan mode off, so the large status icon and the
                ' identity and state labels end up hidden.
                MOTEUR.CLIENTS.Afficher_Fiche_Client(Trim(FORM.CLIENTS_Obj_Zt_TagCode.Text), True, False)
            End If

        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(MethodInfo.GetCurrentMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs Controle_Validite over generated cases and shows one grid row per case. The loops give
    ''' 2 x 2 x 2 x 2 x 4 = 64 combinations. With a start one year back, all four expiry dates pass
    ''' the filter; with a start of now, the one six months back does not, so the grid gets 8 x (4 +
    ''' 3) = 56 rows. Each case is written into the live form, which keeps the last case afterwards.
    ''' </summary>
    Public Sub TEST_Controle_Validite()
        Dim GRID As New CL_GRILLE_DEBUG

        ' Nine columns, one per position in the list Controle_Validite returns in test mode.
        GRID.ADD_COL(" RESULTAT ", CL_GRILLE_DEBUG.ENUM_Alignement.Centre, -1)
        GRID.ADD_COL(" DATE ABONN ", CL_GRILLE_DEBUG.ENUM_Alignement.Centre, -1)
        GRID.ADD_COL(" DATE EXPIR ", CL_GRILLE_DEBUG.ENUM_Alignement.Centre, -1)
        GRID.ADD_COL("   PLV   ", CL_GRILLE_DEBUG.ENUM_Alignement.Centre, -1)
        GRID.ADD_COL("  ACTIF  ", CL_GRILLE_DEBUG.ENUM_Alignement.Centre, -1)
        GRID.ADD_COL("  DEFAUT ", CL_GRILLE_DEBUG.ENUM_Alignement.Centre, -1)
        GRID.ADD_COL(" ABONN ", CL_GRILLE_DEBUG.ENUM_Alignement.Droite, -1)
        GRID.ADD_COL(" EXPIR ", CL_GRILLE_DEBUG.ENUM_Alignement.Droite, -1)
        GRID.ADD_COL("                        LISTE                       ", CL_GRILLE_DEBUG.ENUM_Alignement.Gauche, -1)

        For Each PLV In {True, False}
            For Each ACTIF In {True, False}
                For Each DEFAUT_PAIEMENT In {True, False}
                    For Each DATE_ABONN In {Date.Now.AddYears(-1), Date.Now}
                        For Each DATE_EXPIR In {Date.Now.AddDays(1), Date.Now.AddMonths(-6), Date.Now.AddMonths(6), Date.Now.AddMonths(12)}
                            ' Drops cases whose expiry would not come after the start.
                            If DATE_EXPIR > DATE_ABONN Then

                                Dim TEST As New Test(Me, DATE_ABONN, DATE_EXPIR, ACTIF, PLV, DEFAUT_PAIEMENT)

                                TEST.Configure()
                                ' Controle_Validite reads the values Configure has just written to
                                ' the form, so Configure must run first.
                                Dim _res = Controle_Validite(True)
                                GRID.ADD_VALEURS(_res)

                            End If

                        Next
                    Next
                Next
            Next
        Next

        'OK !
        GRID.SHOW()

    End Sub

    'Si test : On retourne un tableau de résultat Array
    Public Function Controle_Validite(Optional test As Boolean = False) As List(Of String)
        ' Checks the subscription shown in the form's date pickers and check boxes and sets the
        ' small status icon. When the subscription is invalid, it also writes the error texts into
        ' the date label. Outside test mode it returns Nothing, both on success and on unreadable
        ' dates; in test mode it returns nine strings for one grid row.
        Dim liste_erreur As List(Of String)
        Try

            With (FORM)

                ' These start values are overwritten whenever both dates read; otherwise the early
                ' Return below ends the method.
                Dim NbJoursAvantExpiration As Integer = -1
                Dim NbJoursAbonnés As Integer = 0

                'On controle les dates
                If IsDate(.CLIENTS_Obj_Zt_DateA.Value) And IsDate(.CLIENTS_Obj_Zt_DateE.Value) Then

                    ' This count is in whole days, as in the list and the record views, so an
                    ' expiry earlier today still gives 0 and counts as valid.
                    NbJoursAvantExpiration = DateDiff(DateInterval.Day, Date.Now, .CLIENTS_Obj_Zt_DateE.Value)
                    ' Days from the start date to now. A start in the future makes this negative,
                    ' which gives Abonnement épuisé unless PLV is checked.
                    NbJoursAbonnés = DateDiff(DateInterval.Day, .CLIENTS_Obj_Zt_DateA.Value, Date.Now)

                Else
                    ' Unreadable dates end the check with a warning and the invalid icon, and the
                    ' method returns Nothing even in test mode.
                    MsgBox("Les dates d'abonnements semblent incorrectes : " & .CLIENTS_Obj_Zt_DateA.Value & " ; " & .CLIENTS_Obj_Zt_DateE.Value, MsgBoxStyle.Exclamation)
                    .CLIENTS_Obj_Icone.Image = My.Resources.icone_invalide
                    Return Nothing
                End If


                'Verificatin de la validité de l'abonnement
                liste_erreur = Retourne_Details_Invalidite_Client(NbJoursAvantExpiration, NbJoursAbonnés, .CLIENTS_Obj_Opt_PLV.Checked, .CLIENTS_Obj_Actif.Checked, .CLIENTS_Obj_Defaut_Paiement.Checked)

                If liste_erreur.Count = 0 Then

                    .CLIENTS_Obj_Icone.Image = My.Resources.icone_valide
                Else

                    .CLIENTS_Obj_Icone.Image = My.Resources.icone_invalide

                    ' Errors are joined one per line: an inactive client in payment default shows
                    ' Compte désactivé and Défaut de paiement on two lines. On a valid result this
                    ' label keeps its previous text.
                    .Obj_Eti_Etat_Abonnement_Date.Text = String.Join(vbCrLf, liste_erreur)

                End If

                If test Then
                    Dim tab_res As New List(Of String)
                    tab_res.Add((liste_erreur.Count = 0).ToString)
                    ' Keeps the first ten characters of each date's text form, which drops the
                    ' time part when the date part is ten characters long.
                    tab_res.Add(Mid(.CLIENTS_Obj_Zt_DateA.Value.ToString, 1, 10))
                    tab_res.Add(Mid(.CLIENTS_Obj_Zt_DateE.Value.ToString, 1, 10))
                    tab_res.Add(.CLIENTS_Obj_Opt_PLV.Checked.ToString)
                    tab_res.Add(.CLIENTS_Obj_Actif.Checked.ToString)
                    tab_res.Add(.CLIENTS_Obj_Defaut_Paiement.Checked.ToString)
                    tab_res.Add(NbJoursAvantExpiration.ToString)
                    tab_res.Add(NbJoursAbonnés.ToString)
                    tab_res.Add(String.Join(", ", liste_erreur))
                    Return tab_res
                End If

            End With

        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(MethodInfo.GetCurrentMethod, ex)
        End Try


    End Function

    ''' <summary>
    ''' Lists the reasons a subscription is invalid; an empty list means valid. The checks run in a
    ''' fixed order, so messages come as account, payment, expiry, start. paiement_auto turns off
    ''' both date checks but not the account or payment checks. Example: expiry 5 days past (-5),
    ''' start 200 days back, automatic payment off, active, no default gives only Abonnement expiré;
    ''' the same client with paiement_auto True gives an empty list.
    ''' </summary>
    Public Function Retourne_Details_Invalidite_Client(ByVal NbJoursAvantExpiration As Long, ByVal NbJoursAbonnés As Long, ByVal paiement_auto As Boolean, ByVal client_actif As Boolean, ByVal defaut_paiement As Boolean) As List(Of String)

        Dim erreurs As New List(Of String)

        If Not client_actif Then
            erreurs.Add("Compte désactivé")
        End If

        If defaut_paiement Then
            erreurs.Add("Défaut de paiement")
        End If

        ' Zero days left still passes, so the expiry day itself counts as valid.
        If NbJoursAvantExpiration < 0 And Not paiement_auto Then
            erreurs.Add("Abonnement expiré")
        End If

        If NbJoursAbonnés < 0 And Not paiement_auto Then
            erreurs.Add("Abonnement épuisé")
        End If

        Return erreurs

    End Function
    ''' <summary>
    ''' Stores the engine and main window, builds the client form and docks its Obj_Cadre_Clients
    ''' frame into Panel2 of the main window's Obj_Conteneur_Principal. Every other method relies on
    ''' FORM existing from this point on.
    ''' </summary>
    Public Sub New(ByRef _m As CL_Moteur, ByRef _f As FormMain)
        _FORM_MAIN = _f
        MOTEUR = _m
        FORM = New Form_Clients(_m)
        _FORM_MAIN.Obj_Conteneur_Principal.Panel2.Controls.Add(FORM.Obj_Cadre_Clients)
    End Sub

    ''' <summary>
    ''' Maps the payment option buttons to the code stored in Systeme. After an ANT12 default the
    ''' checks run ANT6, PLV, PART, so a later checked option wins; with none of the three checked
    ''' the result is ANT12.
    ''' </summary>
    Public Function Quel_Type_Paiement() As String
        Dim type_paiement As String = "ANT12"
        If FORM.CLIENTS_Obj_Opt_ANT6.Checked Then type_paiement = "ANT6"
        If FORM.CLIENTS_Obj_Opt_PLV.Checked Then type_paiement = "PLV"
        If FORM.CLIENTS_Obj_Opt_PART.Checked Then type_paiement = "PART"
        Return type_paiement
    End Function

    ''' <summary>
    ''' Resets the form to new-client defaults: PLV and active checked, start today, expiry six
    ''' months on, and an editable tag field prefilled with BSAB. Only when _boot is False does it
    ''' switch to tab 1, the tab Afficher_Fiche_Client later renames after the client.
    ''' </summary>
    Public Sub Initialiser_Nouveau_Client(Optional ByVal _boot As Boolean = False)

        With (FORM)

            'On initialise tous les champs à vide
            .CLIENTS_Obj_Zt_TagCode.Text = "BSAB"
            .CLIENTS_Obj_Zt_Nom.Text = ""
            .CLIENTS_Obj_Zt_Prénom.Text = ""
            .CLIENTS_Obj_Zt_DateA.Value = Date.Now
            .CLIENTS_Obj_Zt_DateE.Value = Date.Now.AddMonths(6)
            .Obj_Zt_Commentaire.Text = ""
            .Obj_Liste_Commentaire.Items.Clear()
            .CLIENTS_Obj_Opt_PLV.Checked = True
            .CLIENTS_Obj_Actif.Checked = True
            .CLIENTS_Obj_Zt_TagCode.Enabled = True

            .CLIENTS_Obj_Bt_Ajouter_Modifier.Text = "&Vérifier"
            If Not _boot Then .CLIENTS_Obj_Onglets.SelectedIndex = 1

        End With

    End Sub

    ''' <summary>
    ''' Posts the form as a new client to clients_json.php. Any nb above zero counts as added; the
    ''' button then reads Modifier Client and the tag field is locked.
    ''' </summary>
    Public Sub Action_Ajouter_Client()
        Try

            'On montre le chargement
            MOTEUR.Montrer_Chargement("[CLIENTS][AJOUTER] - Initialisation")

            'On recupere le type de paiement 
            Dim type_paiement As String = Quel_Type_Paiement()

            Dim datas As New Dictionary(Of String, Object)
            datas.Add("CD", "CD_PLACEHOLDER")
            datas.Add("Methode", "insert")
            datas.Add("Id", Trim(FORM.CLIENTS_Obj_Zt_TagCode.Text))
            ' Names are stored trimmed and upper-cased; address and phone are always sent empty.
            datas.Add("Nom", Trim(UCase(FORM.CLIENTS_Obj_Zt_Nom.Text)))
            datas.Add("Prenom", Trim(UCase(FORM.CLIENTS_Obj_Zt_Prénom.Text)))
            datas.Add("Adresse", "")
            datas.Add("Telephone", "")
            ' Dates are sent as the text form of the picker values, formatted by the current
            ' culture.
            datas.Add("Date_Creation", Trim(FORM.CLIENTS_Obj_Zt_DateA.Value))
            datas.Add("Date_Expiration", Trim(FORM.CLIENTS_Obj_Zt_DateE.Value))
            ' Systeme packs type and state as TYPE-STATE: PLV checked and active gives PLV-ACTIF,
            ' ANT6 and inactive gives ANT6-INACTIF. The readers in this class find each part with
            ' Contains.
            datas.Add("Systeme", type_paiement & "-" & IIf(FORM.CLIENTS_Obj_Actif.Checked, "ACTIF", "INACTIF"))
            ' Payment default is sent as the integer 1 or 0, and the readers treat only 1 as a
            ' default.
            datas.Add("Defaut_Paiement", CInt(IIf(FORM.CLIENTS_Obj_Defaut_Paiement.Checked, "1", "0")))

            'On envoi la commande sql d'ajout
            Dim _json = Fct_Outils.HTTP_Requete_JSON(MOTEUR.serveurUrl & "clients_json.php", datas)
            If _json("RESULTAT")("nb") > 0 Then
                FORM.CLIENTS_Obj_Bt_Ajouter_Modifier.Text = "&Modifier Client"
                FORM.CLIENTS_Obj_Zt_TagCode.Enabled = False
                MsgBox("Le client a bien été ajouté.", vbInformation, "Renrerio")
            Else
                MsgBox("Le client n'a pas été ajouté. Code erreur (" & Trim(FORM.CLIENTS_Obj_Zt_TagCode.Text) & ")", MsgBoxStyle.Critical, "Renrerio")
            End If


            'On cache le chargement
            MOTEUR.Cacher_Chargement("[CLIENTS][AJOUTER] - Finalisation")


        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(MethodInfo.GetCurrentMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the same fields as Action_Ajouter_Client with Methode update, keyed by the tag code.
    ''' On success it reloads the record in non-scan mode so the form shows the values the server
    ''' now returns.
    ''' </summary>
    Public Sub Mise_a_jour_Client()
        Try

            'On montre le chargement
            MOTEUR.Montrer_Chargement("[CLIENTS][MISE A JOUR] - Initialisation")

            'On recupere le type de paiement 
            Dim type_paiement As String = Quel_Type_Paiement()

            Dim datas As New Dictionary(Of String, Object)
            datas.Add("CD", "CD_PLACEHOLDER")
            datas.Add("Methode", "update")
            datas.Add("Id", Trim(FORM.CLIENTS_Obj_Zt_TagCode.Text))
            datas.Add("Nom", Trim(UCase(FORM.CLIENTS_Obj_Zt_Nom.Text)))
            datas.Add("Prenom", Trim(UCase(FORM.CLIENTS_Obj_Zt_Prénom.Text)))
            datas.Add("Adresse", "")
            datas.Add("Telephone", "")
            datas.Add("Date_Creation", Trim(FORM.CLIENTS_Obj_Zt_DateA.Value))
            datas.Add("Date_Expiration", Trim(FORM.CLIENTS_Obj_Zt_DateE.Value))
            datas.Add("Systeme", type_paiement & "-" & IIf(FORM.CLIENTS_Obj_Actif.Checked, "ACTIF", "INACTIF"))
            datas.Add("Defaut_Paiement", CInt(IIf(FORM.CLIENTS_Obj_Defaut_Paiement.Checked, "1", "0")))


            Dim _json = Fct_Outils.HTTP_Requete_JSON(MOTEUR.serveurUrl & "clients_json.php", datas)
            If _json("RESULTAT")("nb") > 0 Then
                FORM.CLIENTS_Obj_Bt_Ajouter_Modifier.Text = "&Modifier Client"
                FORM.CLIENTS_Obj_Zt_TagCode.Enabled = False
                MsgBox("Les données du client ont bien été modifiées.", vbInformation, "Renrerio")
                Afficher_Fiche_Client(Trim(FORM.CLIENTS_Obj_Zt_TagCode.Text), True, False)
            Else
                MsgBox("Le client n'a pas été modifié. Code erreur (" & Trim(FORM.CLIENTS_Obj_Zt_TagCode.Text) & ")", MsgBoxStyle.Critical, "Renrerio")
            End If

            'On cache le chargement
            MOTEUR.Cacher_Chargement("[CLIENTS][MISE A JOUR] - Finalisation")

        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(MethodInfo.GetCurrentMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Refetches LISTE from the server unless the last fetch is under 1800 seconds (30 minutes)
    ''' old. Timer counts seconds since midnight, and Math.Abs keeps the gap positive across
    ''' midnight: a fetch at 86000 and a call at 100 give 85900, so the list is refetched.
    ''' </summary>
    Public Sub Recuperer_Liste_Tous_Les_Clients()
        'de tous les clients dans ce périmétre

        If Math.Abs(DateAndTime.Timer - Timer_Synchronisation) < 1800 Then Exit Sub

        ' The hidden count and the list are reset before the request, so after a failure LISTE
        ' holds only the clients read before the error.
        nb_Clients_Caches = 0
        LISTE.Clear()

        Try
            Dim datas As New Dictionary(Of String, Object)
            datas.Add("CD", "CD_PLACEHOLDER")
            datas.Add("Methode", "get")
            Dim _json = Fct_Outils.HTTP_Requete_JSON(MOTEUR.serveurUrl & "clients_json.php", datas)
            ' Every field is stored as trimmed text; defaut_paiement becomes True only when the
            ' value is 1.
            For Each _c In _json("CLIENT")
                Dim NewClient As New CL_CLIENT
                With NewClient
                    .id = Trim(_c("id").ToString)
                    .nom = Trim(_c("nom").ToString)
                    .prenom = Trim(_c("prenom").ToString)
                    .adresse = Trim(_c("adresse").ToString)
                    .telephone = Trim(_c("telephone").ToString)
                    .date_creation = Trim(_c("date_creation").ToString)
                    .date_expiration = Trim(_c("date_expiration").ToString)
                    .systeme = Trim(_c("systeme").ToString)
                    ' The comment passes through Fct_Outils.Format_Codage before the !SUPP! test
                    ' below.
                    .commentaire = Trim(Fct_Outils.Format_Codage(_c("commentaire").ToString))
                    .defaut_paiement = (CInt(_c("defaut_paiement")) = 1)
                    .cadeau = Trim(_c("cadeau").ToString)
                End With
                If NewClient.commentaire IsNot Nothing Then
                    ' Clients whose comment contains !SUPP! stay out of LISTE and are only counted
                    ' as hidden.
                    If Not NewClient.commentaire.Contains("!SUPP!") Then
                        LISTE.Add(NewClient)
                    Else
                        nb_Clients_Caches += 1
                    End If
                End If
            Next
        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(MethodInfo.GetCurrentMethod, ex)
        End Try
        ' The stamp is set after the Try, so a failed fetch also starts a new 30-minute wait.
        Timer_Synchronisation = DateAndTime.Timer

    End Sub

    ''' <summary>
    ''' Rebuilds both client list views from LISTE, refreshed first under its 30-minute throttle.
    ''' Each client is classed valid or not by Retourne_Details_Invalidite_Client, turned into a row
    ''' and added to the matching list. The totals then go to the main window's info label.
    ''' </summary>
    Public Sub Afficher_Liste_Tous_Les_Clients()

        Try

            'On montre le chargement
            MOTEUR.Montrer_Chargement("[CLIENTS][LISTE] - Initialisation")

            'On actualise la liste
            Recuperer_Liste_Tous_Les_Clients()

            nb_Clients = 0
            nb_Clients_Valides = 0
            nb_Clients_Invalides = 0

            Dim Liste_AbonnementValide As New List(Of ListViewItem)
            Dim Liste_AbonnementExpire As New List(Of ListViewItem)

            For Each _client As CL_CLIENT In LISTE

                'Etat de l'abonnement
                Dim client_actif As Boolean = True
                ' The type comes from Systeme. ANT6 is tested before ANT because ANT6 also
                ' contains ANT, and the later PLV and PART tests override both. With no Systeme
                ' the client stays active with type ANT.
                Dim TypeAbonn As CL_CLIENT._TypeAbonn = CL_CLIENT._TypeAbonn.ANT
                If _client.systeme IsNot Nothing Then
                    ' The test looks for INACTIF because ACTIF alone would also match INACTIF.
                    If _client.systeme.Contains("INACTIF") Then client_actif = False Else client_actif = True
                    If _client.systeme.Contains("ANT6") Then TypeAbonn = CL_CLIENT._TypeAbonn.ANT6 Else If _client.systeme.Contains("ANT") Then TypeAbonn = CL_CLIENT._TypeAbonn.ANT
                    If _client.systeme.Contains("PLV") Then TypeAbonn = CL_CLIENT._TypeAbonn.PLV
                    If _client.systeme.Contains("PART") Then TypeAbonn = CL_CLIENT._TypeAbonn.PART
                End If


                Dim AbonnementValide As Boolean = False
                ' The label is non-empty only when the flag is not "0" and TypeAbonn is PLV. A
                ' non-empty label marks the client in payment default for validity and paints the
                ' row red below.
                Dim defaut_paiement_label As String = IIf(_client.defaut_paiement = "0" Or TypeAbonn <> CL_CLIENT._TypeAbonn.PLV, "", "(DEFAUT PAIEMENT) ")

                ' When either date is unreadable the check is skipped, AbonnementValide stays
                ' False and the client goes to the expired list.
                If IsDate(_client.date_creation) And IsDate(_client.date_expiration) Then

                    ' Days from today's date to the expiry: 0 on the expiry day, which still
                    ' counts as valid.
                    Dim NbJoursAvantExpiration As Long = DateDiff(DateInterval.Day, CDate(Date.Now.ToShortDateString), CDate(_client.date_expiration))
                    Dim NbJoursAbonnés As Long = DateDiff(DateInterval.Day, CDate(_client.date_creation), Date.Now)
                    ' Automatic payment here means type PLV, and the default flag is the non-empty
                    ' label, so a default outside PLV never makes a client invalid.
                    Dim liste_erreur As List(Of String) = Retourne_Details_Invalidite_Client(NbJoursAvantExpiration, NbJoursAbonnés, TypeAbonn = CL_CLIENT._TypeAbonn.PLV, client_actif, defaut_paiement_label <> "")
                    AbonnementValide = liste_erreur.Count = 0

                End If

                Dim item_client As New ListViewItem

                With item_client
                    .Tag = _client.cadeau
                    ' Sub-item 0 is the empty item text, so the id is 1, the names 2 and 3, the
                    ' dates 4 and 5, and the default text 6; the indexes 5 and 6 used below depend
                    ' on this order.
                    .SubItems.Add(UCase(_client.id))
                    .SubItems.Add(UCase(_client.nom))
                    .SubItems.Add(UCase(_client.prenom))
                    .SubItems.Add(Fct_Outils.Date_FormatCourt(_client.date_creation))
                    .SubItems.Add(Fct_Outils.Date_FormatCourt(_client.date_expiration))

                    .SubItems.Add(defaut_paiement_label & _client.defaut_paiement)

                    ' Index 5 is the expiry column, so for a recognised Systeme the type label
                    ' replaces the expiry date shown. ANT6 is checked before ANT here too.
                    If _client.systeme IsNot Nothing AndAlso _client.systeme.Contains("PLV") Then .SubItems(5).Text = "(PLV)"
                    If _client.systeme IsNot Nothing AndAlso _client.systeme.Contains("ANT6") Then .SubItems(5).Text = "(ANT6)" Else If _client.systeme IsNot Nothing AndAlso _client.systeme.Contains("ANT") Then .SubItems(5).Text = "(ANT12)"
                    If _client.systeme IsNot Nothing AndAlso _client.systeme.Contains("PART") Then .SubItems(5).Text = "(PART)"

                    If AbonnementValide Then .StateImageIndex = 0 Else If Not client_actif Then .StateImageIndex = 3

                    ' State image before the default check: 0 for valid rows, 3 for all others.
                    .StateImageIndex = IIf(AbonnementValide, 0, 3)

                    ' A payment-default row is painted red with white text and gets state image 2,
                    ' in place of the alternating grey.
                    If defaut_paiement_label <> "" Then

                        .BackColor = Color.Red
                        .ForeColor = Color.White
                        .StateImageIndex = 2

                    Else

                        ' cpt is the size of the list the row is about to join, so shading
                        ' alternates within each list: a fourth valid row sees cpt 3 and gets the
                        ' darker 220 grey.
                        Dim cpt As Integer = IIf(AbonnementValide, Liste_AbonnementValide.Count, Liste_AbonnementExpire.Count)

                        .BackColor = IIf(cpt Mod 2 = 0, Color.FromArgb(255, 235, 235, 235), Color.FromArgb(255, 220, 220, 220))

                    End If

                    ' Index 6 held the default label and now shows the comment instead, so a
                    ' default shows only through the row colour.
                    .SubItems(6).Text = _client.commentaire

                End With

                If AbonnementValide Then

                    Liste_AbonnementValide.Add(item_client)

                Else

                    Liste_AbonnementExpire.Add(item_client)

                End If

            Next

            nb_Clients_Valides = Liste_AbonnementValide.Count
            nb_Clients_Invalides = Liste_AbonnementExpire.Count
            ' Hidden clients are not part of nb_Clients; they appear only in the last figure of
            ' the status text.
            nb_Clients = nb_Clients_Valides + nb_Clients_Invalides

            ' Both views are cleared only after every row is built, then filled with one AddRange
            ' each.
            FORM.Obj_Liste_Clients_Actifs.Items.Clear()
            FORM.Obj_Liste_Clients_Inactifs.Items.Clear()

            If Liste_AbonnementValide.Count > 0 Then FORM.Obj_Liste_Clients_Actifs.Items.AddRange(Liste_AbonnementValide.ToArray)

            If Liste_AbonnementExpire.Count > 0 Then FORM.Obj_Liste_Clients_Inactifs.Items.AddRange(Liste_AbonnementExpire.ToArray)

            _FORM_MAIN.Obj_Eti_Info.Text = nb_Clients & " clients enregistrés. " & nb_Clients_Valides & " abonnements valides, " & nb_Clients_Invalides & " abonnements expirés, " & nb_Clients_Caches & " abonnements cachés."

            'On cache le chargement
            MOTEUR.Cacher_Chargement("[CLIENTS][LISTE] - Finalisation")


        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(MethodInfo.GetCurrentMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Filters the cached LISTE by the search box text, with no server call, and shows the matches,
    ''' each coloured by CL_RECHERCHE. The results therefore reflect the last fetch made by
    ''' Recuperer_Liste_Tous_Les_Clients.
    ''' </summary>
    Public Sub Afficher_Liste_Clients_Recherches()

        Try

            'Critére de recherche
            Dim recherche As New CL_RECHERCHE(FORM.Obj_Zt_Chercher.Text)

            ' Despite its name, this list collects the matching rows, which are added in one
            ' AddRange after the loop.
            Dim Liste_AbonnementValide As New List(Of ListViewItem)


            'remplir le listview avec les done
            FORM.Obj_Liste_Chercher.Items.Clear()

            For Each _client As CL_CLIENT In LISTE

                ' The value array mirrors the row columns built below, with an empty first entry
                ' where the row has its empty item text.
                recherche.Initialisation(New String() _
                                        {"",
                                        _client.id,
                                        _client.nom,
                                        _client.prenom,
                                        _client.date_creation,
                                        _client.date_expiration,
                                        _client.commentaire})

                'Verification des critères de recheches 
                If recherche.Verification = True Then

                    Dim itm_client As New ListViewItem

                    With itm_client

                        .Text = ""
                        .SubItems.Add(_client.id)
                        .SubItems.Add(_client.nom)
                        .SubItems.Add(_client.prenom)
                        .SubItems.Add(_client.date_creation)
                        .SubItems.Add(_client.date_expiration)
                        .SubItems.Add(_client.commentaire)

                    End With

                    recherche.Colorie(itm_client)

                    Liste_AbonnementValide.Add(itm_client)

                End If

            Next

            FORM.Obj_Liste_Chercher.Items.AddRange(Liste_AbonnementValide.ToArray)


        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(MethodInfo.GetCurrentMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads one client by code and, when doitEtreAfficher is True, fills the record tab and its
    ''' status display. Returns the name and first name joined, or the code itself when both are
    ''' blank. Returns an empty string for a blank code or when an exception comes before the name
    ''' is set. A code the server does not know is handed to Action_Nouveau. sourceEstScan True
    ''' makes the large icon and the identity and state labels visible.
    ''' </summary>
    Public Function Afficher_Fiche_Client(ByVal id_client As String, ByVal doitEtreAfficher As Boolean, ByVal sourceEstScan As Boolean) As String

        Dim id_client_nomprenom As String = ""

        Try

            'On controle si le client a bien un tag
            If Trim(id_client) = "" Then Return ""

            'On montre le chargement
            MOTEUR.Montrer_Chargement("[CLIENTS][RECHERCHE ID] - Initialisation")

            '_____________________________________________
            'Récuperation du dernier commentaire du client

            Dim datas As New Dictionary(Of String, Object)
            datas.Add("CD", "CD_PLACEHOLDER")
            datas.Add("Methode", "get")
            datas.Add("Id", id_client)
            ' One dictionary serves both requests: Id keys the client lookup and Id_Categorie keys
            ' the comment lookup.
            datas.Add("Id_Categorie", id_client)
            Dim _json = Fct_Outils.HTTP_Requete_JSON(MOTEUR.serveurUrl & "clients_json.php", datas)
            Dim _json_commentaires = Fct_Outils.HTTP_Requete_JSON(MOTEUR.serveurUrl & "commentaires_json.php", datas)

            If _json("RESULTAT")("nb") > 0 Then

                'On met à jour les champs du client
                Dim client As Object = _json("CLIENT")(0)

                Dim commentaires_liste As Object = Nothing
                ' commentaires_liste stays Nothing when the comment request returned Nothing, and
                ' is handed on as is to the engine's comment display.
                If _json_commentaires IsNot Nothing Then commentaires_liste = _json_commentaires("COMMENTAIRE")

                Dim nclient_id As String = client("id").ToString
                Dim nclient_nom As String = client("nom").ToString
                Dim nclient_prenom As String = client("prenom").ToString
                Dim nclient_adresse As String = client("adresse").ToString
                Dim nclient_telephone As String = client("telephone").ToString
                Dim nclient_date_creation As String = client("date_creation").ToString
                Dim nclient_date_expiration As String = client("date_expiration").ToString
                Dim nclient_systeme As String = client("systeme").ToString
                Dim nclient_defaut_paiement As String = client("defaut_paiement").ToString
                Dim nclient_cadeau As String = client("cadeau").ToString

                Dim DATE_ABO As String = Trim(nclient_date_creation)
                Dim DATE_EXP As String = Trim(nclient_date_expiration)

                ' Unreadable dates fall back to a fixed early date. That gives a large negative
                ' expiry count and so an expired status unless PLV is checked.
                If Not IsDate(DATE_ABO) Then DATE_ABO = "01/01/1901"
                If Not IsDate(DATE_EXP) Then DATE_EXP = "01/01/1901"

                Dim date_exp_nbjour As Integer = -1
                Dim date_abo_nbjour As Integer = 0
                date_exp_nbjour = DateDiff(DateInterval.Day, Date.Now, CDate(DATE_EXP))
                ' Days since the start date, passed as NbJoursAbonnés.
                date_abo_nbjour = DateDiff(DateInterval.Day, CDate(DATE_ABO), Date.Now)

                id_client_nomprenom = Trim(nclient_nom) & " " & Trim(nclient_prenom)

                ' For a found client with no names, the tab title and the return value fall back
                ' to the code.
                If Trim(id_client_nomprenom) = "" Then id_client_nomprenom = id_client

                ' With doitEtreAfficher False, both requests still run and only the name is
                ' returned; the expiry-field visibility below is still applied.
                If doitEtreAfficher Then

                    With (FORM)

                        .CLIENTS_Obj_Onglets.TabPages(1).Text = "Client (" & id_client_nomprenom & ")"

                        .CLIENTS_Obj_Zt_TagCode.Text = Trim(nclient_id)
                        .CLIENTS_Obj_Zt_Nom.Text = UCase(Trim(nclient_nom))
                        .CLIENTS_Obj_Zt_Prénom.Text = UCase(Trim(nclient_prenom))
                        MOTEUR.Afficher_Commentaires(.Obj_Liste_Commentaire, commentaires_liste, .AffichermodificationToolStripMenuItem.Checked, .AffichercommentairesToolStripMenuItem.Checked)
                        .CLIENTS_Obj_Defaut_Paiement.Checked = (CInt(nclient_defaut_paiement) = 1)
                        .Obj_CLIENTS_Cadeau.Checked = (CInt(nclient_cadeau) > 0)

                        ' The option buttons follow the same Contains rules as the list: ANT6
                        ' before ANT, then PLV and PART, and INACTIF for the state. With no
                        ' Systeme the form falls back to PLV and active.
                        If nclient_systeme IsNot Nothing Then
                            If nclient_systeme.Contains("ANT6") Then .CLIENTS_Obj_Opt_ANT6.Checked = True Else If nclient_systeme.Contains("ANT") Then .CLIENTS_Obj_Opt_ANT12.Checked = True
                            If nclient_systeme.Contains("PLV") Then .CLIENTS_Obj_Opt_PLV.Checked = True
                            If nclient_systeme.Contains("PART") Then .CLIENTS_Obj_Opt_PART.Checked = True
                            If nclient_systeme.Contains("INACTIF") Then .CLIENTS_Obj_Actif.Checked = False Else .CLIENTS_Obj_Actif.Checked = True
                        Else
                            .CLIENTS_Obj_Opt_ANT6.Checked = False
                            .CLIENTS_Obj_Opt_PLV.Checked = True
                            .CLIENTS_Obj_Opt_PART.Checked = False
                            .CLIENTS_Obj_Actif.Checked = True
                        End If


                        .CLIENTS_Obj_Eti_Identité.Text = id_client_nomprenom
                        .CLIENTS_Obj_Eti_Identité.Visible = True
                        .Obj_Eti_Etat_Abonnement_Date.Visible = True

                        .CLIENTS_Obj_Zt_DateA.Value = DATE_ABO
                        .CLIENTS_Obj_Zt_DateE.Value = DATE_EXP

                        Dim type_plv As Boolean = .CLIENTS_Obj_Opt_PLV.Checked
                        Dim client_actif As Boolean = .CLIENTS_Obj_Actif.Checked
                        Dim Defaut_Paiement As Boolean = .CLIENTS_Obj_Defaut_Paiement.Checked

                        'Verificatin de la validité de l'abonnement 
                        Dim liste_erreur As List(Of String) = Retourne_Details_Invalidite_Client(date_exp_nbjour, date_abo_nbjour, FORM.CLIENTS_Obj_Opt_PLV.Checked, FORM.CLIENTS_Obj_Actif.Checked, Defaut_Paiement)
                        If liste_erreur.Count = 0 Then

                            .CLIENTS_Obj_Eti_Etat_Abonnement.Text = "Abonnement Valide"
                            .CLIENTS_Obj_Eti_Etat_Abonnement.ForeColor = Color.DarkGreen
                            .CLIENTS_Obj_Icone.Image = My.Resources.icone_valide
                            .CLIENTS_Obj_IconeGros.Image = My.Resources.icone_valide

                        Else

                            Dim t_etat As String = ""

                            ' Date reasons take priority: an expired client who is also in default
                            ' shows Abonnement Expiré, not Suspendu.
                            If liste_erreur.Contains("Abonnement expiré") Or liste_erreur.Contains("Abonnement épuisé") Then t_etat = "Abonnement Expiré" Else If liste_erreur.Contains("Compte désactivé") Or liste_erreur.Contains("Défaut de paiement") Then t_etat = "Abonnement Suspendu" Else t_etat = "Indéterminé"

                            .CLIENTS_Obj_Eti_Etat_Abonnement.Text = t_etat
                            .CLIENTS_Obj_Eti_Etat_Abonnement.ForeColor = Color.DarkRed
                            .CLIENTS_Obj_Icone.Image = My.Resources.icone_invalide
                            .CLIENTS_Obj_IconeGros.Image = My.Resources.icone_invalide

                        End If

                        .CLIENTS_Obj_Eti_Etat_Abonnement.Visible = sourceEstScan
                        ' The date label shows only in scan mode, for an active client, and when
                        ' the expiry day count is not -1.
                        .Obj_Eti_Etat_Abonnement_Date.Visible = sourceEstScan And date_exp_nbjour <> -1 And FORM.CLIENTS_Obj_Actif.Checked

                        .CLIENTS_Obj_IconeGros.Visible = sourceEstScan
                        .CLIENTS_Obj_Eti_Identité.Visible = sourceEstScan

                        ' The date and identity labels take the state label's colour: dark green
                        ' when valid, dark red otherwise.
                        .Obj_Eti_Etat_Abonnement_Date.ForeColor = .CLIENTS_Obj_Eti_Etat_Abonnement.ForeColor
                        .CLIENTS_Obj_Eti_Identité.ForeColor = .CLIENTS_Obj_Eti_Etat_Abonnement.ForeColor

                        .CLIENTS_Obj_Bt_Ajouter_Modifier.Text = "&Modifier Client"
                        .CLIENTS_Obj_Zt_TagCode.Enabled = False
                        .Obj_Img_IndicateurNew.Visible = False

                    End With

                End If

            Else

                'Le client n'a pas ete trouve, on active la fonction nouveau
                Action_Nouveau(sourceEstScan)

            End If

            ' Runs for found and unknown clients alike: the expiry date field and its label are
            ' hidden while PLV is checked.
            FORM.CLIENTS_Obj_Zt_DateE.Visible = Not (FORM.CLIENTS_Obj_Opt_PLV.Checked)
            FORM.CLIENTS_Obj_Eti_DateE.Visible = Not (FORM.CLIENTS_Obj_Opt_PLV.Checked)

            'On cache le chargement
            MOTEUR.Cacher_Chargement("[CLIENTS][RECHERCHE ID] - Finalisation")

        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(MethodInfo.GetCurrentMethod, ex)
        End Try

        Return id_client_nomprenom

    End Function

    ''' <summary>
    ''' Marks the form as having no subscription and shows the new-client indicator. On a scan it
    ''' first resets the form, which writes BSAB into the tag field and selects tab 1, and then
    ''' copies the scanned code into the tag field; the copy must come after the reset.
    ''' </summary>
    Public Sub Action_Nouveau(ByVal _scanner As Boolean)

        'On affiche que le client n'as aucun abonnement
        FORM.CLIENTS_Obj_Eti_Etat_Abonnement.Text = "Aucun Abonnement"
        FORM.CLIENTS_Obj_Eti_Etat_Abonnement.Visible = True
        FORM.CLIENTS_Obj_Eti_Etat_Abonnement.ForeColor = Color.Black
        FORM.CLIENTS_Obj_Eti_Identité.Visible = False
        FORM.Obj_Eti_Etat_Abonnement_Date.Visible = False

        If _scanner Then
            Initialiser_Nouveau_Client(False)
            FORM.CLIENTS_Obj_Zt_TagCode.Text = FORM.CLIENTS_Obj_Zt_Code.Text

        End If

        FORM.Obj_Img_IndicateurNew.Visible = True

    End Sub

    ''' <summary>
    ''' Holds one generated case for TEST_Controle_Validite and writes it into the shared client
    ''' form.
    ''' </summary>
    Private Class Test

        Public CLIENT As CL_CLIENTS
        ''' <summary>
        ''' Dates are kept as text: converted from the Date arguments in the constructor and back
        ''' with CDate in Configure.
        ''' </summary>
        Public Date_Abonnement, Date_Expiration As String
        Public PLV As Boolean
        Public Actif As Boolean
        Public DefautPaiement As Boolean

        Public Sub New(ByRef _CLIENT As CL_CLIENTS, _DA As Date, _DE As Date, _PLV As Boolean, _ACTIF As Boolean, _DP As Boolean)
            Me.CLIENT = _CLIENT
            Me.Date_Abonnement = _DA
            Me.Date_Expiration = _DE
            Me.PLV = _PLV
            Me.Actif = _ACTIF
            Me.DefautPaiement = _DP
        End Sub

        ''' <summary>
        ''' Overwrites the two date pickers and three check boxes; nothing else on the form is reset
        ''' between cases.
        ''' </summary>
        Public Sub Configure()

            With (CLIENT.FORM)

                .CLIENTS_Obj_Zt_DateA.Value = CDate(Me.Date_Abonnement)
                .CLIENTS_Obj_Zt_DateE.Value = CDate(Me.Date_Expiration)
                .CLIENTS_Obj_Opt_PLV.Checked = Me.PLV
                .CLIENTS_Obj_Actif.Checked = Me.Actif
                .CLIENTS_Obj_Defaut_Paiement.Checked = Me.DefautPaiement

            End With

        End Sub

    End Class


End Class

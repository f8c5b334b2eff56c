' Coordinates the main window's four views (clients, bons, historique, corps) and the server calls
' behind them. Afficher_Mode shows one view's frame and highlights its button. Montrer_Chargement
' and Cacher_Chargement are used as a pair around each long task: the first hides every frame and
' shows the loading panel, and the second brings back the view saved in vue_sauvegardee. The
' history, comment and access methods post a dictionary of parameters to JSON endpoints under
' serveurUrl. They then fill ListViews or set the site name from the parsed reply.
Imports Newtonsoft.Json.Linq

Public Class CL_Moteur

    ''' <summary>
    ''' The endpoint file names are appended directly to this value, so the stored setting needs its
    ''' trailing separator.
    ''' </summary>
    Property serveurUrl As String = My.Settings.serveurUrl
    Property formulairePret As Boolean = False
    Property start As Boolean = True
    Public nom_du_site As String = ""

    Dim FORM_MAIN As FormMain
    Public CLIENTS As CL_CLIENTS
    Public BONS As CL_BONS
    Public CORPS As Cl_Corps
    Public HISTORIQUE As Form_Historique

    Enum ENUM_Mode
        Clients
        Bons
        Historique
        Corps
    End Enum
    Public Mode_Selection As ENUM_Mode = ENUM_Mode.Clients

    ''' <summary>
    ''' Each sub-controller receives this engine and the main form. Only the history frame is
    ''' attached to the layout here, in Panel2 of the main container.
    ''' </summary>
    Sub New(ByRef _f As FormMain)

        FORM_MAIN = _f
        CLIENTS = New CL_CLIENTS(Me, FORM_MAIN)
        BONS = New CL_BONS(Me, FORM_MAIN)
        CORPS = New Cl_Corps(Me, FORM_MAIN)
        HISTORIQUE = New Form_Historique(Me)
        FORM_MAIN.Obj_Conteneur_Principal.Panel2.Controls.Add(HISTORIQUE.Obj_Cadre_Historique)

    End Sub

    'AFFICHERMODE
    '= 0 : CLIENTS
    '= 1 : BONS
    Public Sub Afficher_Mode(index_mode As Integer)

        ' An index outside 0 to 3 leaves Mode_Selection unchanged. Every visibility test below is
        ' then false, so all frames hide and all buttons return to their plain colours.
        Select Case index_mode
            Case 0 : Mode_Selection = ENUM_Mode.Clients
            Case 1 : Mode_Selection = ENUM_Mode.Bons
            Case 2 : Mode_Selection = ENUM_Mode.Historique
            Case 3 : Mode_Selection = ENUM_Mode.Corps
        End Select

        ' Each frame's visibility and its button's colours come from the same index test. For
        ' example, index 2 shows only the history frame and paints only its button gray with white
        ' text.
        CLIENTS.FORM.Obj_Cadre_Clients.Visible = index_mode = 0
        FORM_MAIN.Obj_Bt_Select_Clients.BackColor = IIf(index_mode = 0, Color.Gray, Color.Transparent)
        FORM_MAIN.Obj_Bt_Select_Clients.ForeColor = IIf(index_mode = 0, Color.White, Color.Black)
        BONS.FORM.Obj_Cadre_Bons.Visible = index_mode = 1
        FORM_MAIN.Obj_Bt_Select_Bons.BackColor = IIf(index_mode = 1, Color.Gray, Color.Transparent)
        FORM_MAIN.Obj_Bt_Select_Bons.ForeColor = IIf(index_mode = 1, Color.White, Color.Black)
        HISTORIQUE.Obj_Cadre_Historique.Visible = index_mode = 2
        FORM_MAIN.Obj_Bt_Select_Historique.BackColor = IIf(index_mode = 2, Color.Gray, Color.Transparent)
        FORM_MAIN.Obj_Bt_Select_Historique.ForeColor = IIf(index_mode = 2, Color.White, Color.Black)
        CORPS.FORM.Obj_Cadre_Corps.Visible = index_mode = 3
        FORM_MAIN.Obj_Bt_Select_Corps.BackColor = IIf(index_mode = 3, Color.Gray, Color.Transparent)
        FORM_MAIN.Obj_Bt_Select_Corps.ForeColor = IIf(index_mode = 3, Color.White, Color.Black)

    End Sub

    Public Sub Initialisation_Application()

        _CL_LOGS.ADD_LOG("[BOOT] - Initialisation")

        ' A new client form is prepared before a new bon, and then the clients tab is reset to its
        ' first page.
        CLIENTS.Initialiser_Nouveau_Client(True)
        BONS.Nouveau(True)
        CLIENTS.FORM.CLIENTS_Obj_Onglets.SelectedIndex = 0

        _CL_LOGS.ADD_LOG("[BOOT] - Finaliser")

    End Sub

    Public Sub Montrer_Chargement(txt As String)

        _CL_LOGS.ADD_LOG(txt)

        ' The menu stays disabled until Cacher_Chargement, so the user cannot switch views while a
        ' task runs.
        FORM_MAIN.Obj_Menu.Enabled = False
        ' vue_sauvegardee records the visible view. When a second call arrives while everything
        ' is already hidden, it keeps the earlier view.
        If CLIENTS.FORM.Obj_Cadre_Clients.Visible Then vue_sauvegardee = 0
        ' These checks run in order, so if several frames were visible the last one found wins.
        ' For example, clients and corps both visible gives 3.
        If BONS.FORM.Obj_Cadre_Bons.Visible Then vue_sauvegardee = 1
        If HISTORIQUE.Obj_Cadre_Historique.Visible Then vue_sauvegardee = 2
        If CORPS.FORM.Obj_Cadre_Corps.Visible Then vue_sauvegardee = 3

        CLIENTS.FORM.Obj_Cadre_Clients.Visible = False
        BONS.FORM.Obj_Cadre_Bons.Visible = False
        HISTORIQUE.Obj_Cadre_Historique.Visible = False
        CORPS.FORM.Obj_Cadre_Corps.Visible = False

        ' Refresh and DoEvents paint the loading panel right away, before the caller's work
        ' continues on the same thread.
        FORM_MAIN.Obj_Panneau_Chargement.Visible = True
        FORM_MAIN.Refresh()

        Application.DoEvents()

    End Sub

    Public Sub Cacher_Chargement(txt As String)

        _CL_LOGS.ADD_LOG(txt)

        FORM_MAIN.Obj_Menu.Enabled = True
        ' Restores the view that Montrer_Chargement saved in vue_sauvegardee.
        Afficher_Mode(vue_sauvegardee)
        ' The panel is hidden only after the saved view is shown again.
        FORM_MAIN.Obj_Panneau_Chargement.Visible = False

    End Sub

    ''' <summary>
    ''' Its starting value of 0 means the clients view comes back if Cacher_Chargement runs before
    ''' any frame was ever saved.
    ''' </summary>
    Public vue_sauvegardee As Integer = 0

    Public Sub Afficher_Commentaires(ByRef liste As ListView, ByRef liste_commentaires As Object, afficher_log As Boolean, afficher_commentaire As Boolean)

        Try

            With liste.Items

                .Clear()

                If Not liste_commentaires Is Nothing Then

                    For Each _item As Object In liste_commentaires

                        ' A source of "0" marks a user comment. Any other source is treated as a
                        ' log entry.
                        Dim est_un_commentaire As Boolean = _item("source") = "0"
                        ' This equals (comment and afficher_commentaire) or (log and
                        ' afficher_log). For example, a row with source "2" is hidden when
                        ' afficher_log is False.
                        Dim afficher As Boolean = Not (est_un_commentaire And Not afficher_commentaire) And Not (Not est_un_commentaire And Not afficher_log)

                        If afficher Then

                            Dim image_log As Integer = 5
                            'Afficher le bouton de suppression que si c'est un commentaire
                            Dim i As ListViewItem = .Add("")
                            ' Only comment rows carry their id in Tag. Log rows get an empty
                            ' string.
                            i.Tag = CStr(IIf(est_un_commentaire, _item("id_commentaire"), ""))
                            ' State image 0 is used for comments and image 5 for logs.
                            i.StateImageIndex = Int(IIf(est_un_commentaire, 0, image_log))
                            ' Comments keep the default background, while log rows are shaded
                            ' light gray.
                            i.BackColor = IIf(est_un_commentaire, Nothing, Color.LightGray)
                            i.SubItems.Add(_item("date_creation").ToString)
                            i.SubItems.Add(Format_Codage(_item("description").ToString))
                            i.SubItems.Add(_item("ip").ToString)

                            i = Nothing

                        End If

                    Next

                End If

            End With

        Catch ex As Exception

            ' On an error, the rows already added stay in the list.
            DEBUG_EXTRACT(System.Reflection.MethodBase.GetCurrentMethod, ex)

        End Try

    End Sub

    Public Sub Desactiver_Commentaire(idCommentaire As String)

        Try

            If Trim(idCommentaire = "") Then

                MsgBox("Suppression impossible. Vous ne pouvez supprimer un commentaire de modification. Cependant il est possible de les masquer en cliquant sur le bouton (...).", MsgBoxStyle.Information)
                Exit Sub

            End If

            ' The history list is emptied before the delete request is sent.
            Montrer_Chargement("[COMMENTAIRE][DELETE] - Initialisation")
            HISTORIQUE.Obj_Liste_Historique.Items.Clear()

            Dim P As New Dictionary(Of String, Object)
            P.Add("CD", "VOTRE_CODE_ACCES")
            P.Add("Methode", "delete")
            P.Add("Id_Commentaire", Trim(idCommentaire))
            Dim resultat As Object = HTTP_Requete_JSON(serveurUrl & "commentaires_json.php", P)

        Catch ex As Exception

            DEBUG_EXTRACT(System.Reflection.MethodBase.GetCurrentMethod, ex)

        End Try
        ' Placed after End Try, so the loading panel is removed and the menu re-enabled even when
        ' the request throws.
        Cacher_Chargement("[COMMENTAIRE][DELETE] - Finalisation")

    End Sub

    Public Sub Afficher_Historique()

        Try

            Montrer_Chargement("[HISTORIQUE][LISTE] - Initialisation")
            HISTORIQUE.Obj_Liste_Historique.Items.Clear()

            Dim P As New Dictionary(Of String, Object)
            P.Add("CD", "VOTRE_CODE_ACCES")
            P.Add("Methode", "get")
            ' Each entry of resultat("LOG") must have the keys date_creation, categorie,
            ' description and ip. A missing key throws, and the Catch runs before any row is
            ' shown.
            Dim resultat As Object = HTTP_Requete_JSON(serveurUrl & "logs_json.php", P)

            Dim liste_items As List(Of ListViewItem) = New List(Of ListViewItem)

            'Récupération de l'historique pour affichage.
            For Each _item In resultat("LOG")

                ' The item's own text stays empty, and the four subitems fill the columns after
                ' it.
                Dim lvi As ListViewItem = New ListViewItem

                With lvi

                    .SubItems.Add(_item("date_creation").ToString)
                    .SubItems.Add(_item("categorie").ToString)
                    .SubItems.Add(Format_Codage(_item("description").ToString))
                    .SubItems.Add(_item("ip").ToString)

                End With

                liste_items.Add(lvi)

            Next

            ' A single AddRange after the loop means either all fetched rows appear or none do.
            HISTORIQUE.Obj_Liste_Historique.Items.AddRange(liste_items.ToArray)

        Catch ex As Exception

            DEBUG_EXTRACT(System.Reflection.MethodBase.GetCurrentMethod, ex)

        End Try
        Cacher_Chargement("[HISTORIQUE][LISTE] - Finalisation")

    End Sub

    ''' <summary>
    ''' Returns True only when the site is registered and active. An unknown site (nb = 0) is
    ''' registered through a second "insert" call, and its IP is taken from that call's reply.
    ''' </summary>
    Public Function Controle_Acces() As Boolean
        Try

            Montrer_Chargement("[HISTORIQUE][CONTROLE ACCES] - Initialisation")

            Dim P As New Dictionary(Of String, Object)
            P.Add("CD", "VOTRE_CODE_ACCES")
            P.Add("Methode", "get")
            Dim resultat As Object = HTTP_Requete_JSON(serveurUrl & "secure_json.php", P)

            If resultat("RESULTAT")("nb") = 0 Then

                Dim P2 As New Dictionary(Of String, Object)
                P2.Add("CD", "VOTRE_CODE_ACCES")
                P2.Add("Methode", "insert")
                Dim resultat2 As Object = HTTP_Requete_JSON(serveurUrl & "secure_json.php", P2)

                MsgBox("Votre site Renrerio vient d'être enregistré sur la plateforme. Il faut toutefois l'activer." & vbNewLine & "Merci de contacter Jean Martin (01.02.03.04.05)" & vbNewLine & "IP SITE : " & resultat2("ACCES")(0)("ip"), MsgBoxStyle.Information, "Nouveau site")
                Return False

            ElseIf CInt(resultat("ACCES")(0)("actif")) = 0 Then

                MsgBox("Votre site n'est pas activé." & vbNewLine & "Merci de contacter Jean Martin (01.02.03.04.05)" & vbNewLine & "IP SITE : " & resultat("ACCES")(0)("ip"), MsgBoxStyle.Information, "Activation du site")
                Return False

            Else

                nom_du_site = resultat("ACCES")(0)("nom_site")
                ' A blank site name falls back to the site's IP for display.
                If (Trim(nom_du_site).Length = 0) Then nom_du_site = resultat("ACCES")(0)("ip")
                ' The suffix is appended with &=, so each successful call adds another one to the
                ' title.
                FORM_MAIN.Text &= "   ( " & nom_du_site & " )"

            End If

            Cacher_Chargement("[HISTORIQUE][CONTROLE ACCES] - Finalisation")

        Catch ex As Exception

            DEBUG_EXTRACT(System.Reflection.MethodBase.GetCurrentMethod, ex)
            ' Any exception, including a missing key in the reply, denies access.
            Return False

        End Try

        Return True

    End Function

End Class

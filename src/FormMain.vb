' The main window: it builds the shared CL_Moteur and hands it this form, then sends menu clicks
' and toolbar clicks into the engine's client, voucher, history and body sub-objects. The
' constructor restores the display-option checkmarks from My.Settings before the form appears.
' Load fixes the first visible frame. Shown then initialises the application, shows an empty
' client record and checks access, in that order. The main buttons switch views through
' Afficher_Mode using the numbers 0 to 3, and closing the form persists My.Settings.
Imports System.ComponentModel

Public Class FormMain

    'Definition du MOTEUR
    Public MOTEUR As CL_Moteur
    ''' <summary>
    ''' Never read or written in the code shown here.
    ''' </summary>
    Private start As Boolean = False

    Public Sub New()
        InitializeComponent()

        'Chargement du moteur
        MOTEUR = New CL_Moteur(Me)

        'Chargement des préférences
        MOTEUR.CLIENTS.FORM.AffichercommentairesToolStripMenuItem.Checked = My.Settings.CONFIG_CLIENT_Afficher_Commentaire
        MOTEUR.CLIENTS.FORM.AffichermodificationToolStripMenuItem.Checked = My.Settings.CONFIG_CLIENT_Afficher_Log

        MOTEUR.BONS.FORM.AffichercommentairesToolStripMenuItem.Checked = My.Settings.CONFIG_BON_Afficher_Commentaire
        MOTEUR.BONS.FORM.AffichermodificationToolStripMenuItem.Checked = My.Settings.CONFIG_BON_Afficher_Log
    End Sub

    ''' <summary>
    ''' Load has already run by this point, so these steps run against frames that already have
    ''' their visibility set.
    ''' </summary>
    Private Sub FormMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        'Chargement du moteur
        MOTEUR.Initialisation_Application()

        'Initilisation clients
        MOTEUR.CLIENTS.Afficher_Fiche_Client("", True, True)

        'Init
        MOTEUR.Afficher_Mode(0)

        'Vérrouillage
        If MOTEUR.Controle_Acces = False Then End

        'Activation des méthodes sur les changements des zones
        MOTEUR.formulairePret = True
    End Sub

    Private Sub BONS_Obj_Icone_AjouterClient_Click(sender As Object, e As EventArgs) Handles BONS_Obj_Icone_AjouterClient.Click
        MOTEUR.Afficher_Mode(1)
        MOTEUR.BONS.FORM.BONS_Obj_Onglets.TabPages.Item(1).Text = "Bon"
        MOTEUR.BONS.Nouveau(False)
    End Sub
    Private Sub Obj_Icone_Raffraichir_Click(sender As Object, e As EventArgs) Handles Obj_Icone_Raffraichir.Click

        'Réinitialisation des alertes
        MOTEUR.CLIENTS.Timer_Synchronisation = Double.MaxValue
        MOTEUR.BONS.Timer_Synchronisation = Double.MaxValue

        Select Case MOTEUR.Mode_Selection
            Case CL_Moteur.ENUM_Mode.Clients

                'Raccourcie
                With MOTEUR.CLIENTS

                    ' The reload depends on the open tab: tab 1 reloads the single record named by
                    ' the trimmed tag code and tab 2 reloads the full list. Any other tab does
                    ' nothing.
                    Select Case .FORM.CLIENTS_Obj_Onglets.SelectedIndex
                        Case 1 : .Afficher_Fiche_Client(Trim(.FORM.CLIENTS_Obj_Zt_TagCode.Text), True, False)
                        Case 2 : .Afficher_Liste_Tous_Les_Clients()
                    End Select
                End With

            Case CL_Moteur.ENUM_Mode.Bons

                'Raccourcie
                With MOTEUR.BONS

                    Select Case .FORM.BONS_Obj_Onglets.SelectedIndex
                        Case 1 : .JSON_GET_ID(Trim(.FORM.BONS_Obj_Zt_TagCode.Text), True, False)
                        Case 2 : .JSON_GET()
                    End Select
                End With

            Case CL_Moteur.ENUM_Mode.Historique
                MOTEUR.Afficher_Historique()

            Case CL_Moteur.ENUM_Mode.Corps

                MOTEUR.CORPS.Afficher_Liste_Toutes_Fiches_Corps("")

                ' After the list is rebuilt, the record held in idSoin is selected again.
                MOTEUR.CORPS.Selection_Fiche_Soins(MOTEUR.CORPS.idSoin)

        End Select

    End Sub
    ''' <summary>
    ''' Mirrors the voucher add button: it switches to view 0, renames tab 1 to "Client" and starts
    ''' an empty client record.
    ''' </summary>
    Private Sub Obj_Icone_AjouterClient_Click(sender As Object, e As EventArgs) Handles CLIENTS_Obj_Icone_AjouterClient.Click
        MOTEUR.Afficher_Mode(0)
        MOTEUR.CLIENTS.FORM.CLIENTS_Obj_Onglets.TabPages.Item(1).Text = "Client"
        MOTEUR.CLIENTS.Initialiser_Nouveau_Client(False)
    End Sub
    Private Sub FormMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' On one named workstation the window opens at a fixed screen position. Every other
        ' machine keeps the default placement.
        If My.Computer.Name = "POSTE-DEV" Then
            Me.Location = New Point(2100, 150)
        End If

        'Init obj
        MOTEUR.CLIENTS.FORM.Obj_Cadre_Clients.Visible = True
        MOTEUR.BONS.FORM.Obj_Cadre_Bons.Visible = False
        MOTEUR.CORPS.FORM.Obj_Cadre_Corps.Visible = False

        ' This runs during Load, before Shown sets formulairePret, so choosing the first state
        ' entry happens while change handling is still off.
        MOTEUR.BONS.FORM.Obj_Liste_Etat.SelectedIndex = 0
    End Sub
    Private Sub Obj_Bt_Select_Clients_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Select_Clients.Click
        MOTEUR.Afficher_Mode(0)
    End Sub
    Private Sub Obj_Bt_Select_Bons_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Select_Bons.Click
        MOTEUR.Afficher_Mode(1)
    End Sub
    Private Sub Obj_Bt_Select_Historique_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Select_Historique.Click
        ' The history data is loaded before view 2 is shown.
        MOTEUR.Afficher_Historique()
        MOTEUR.Afficher_Mode(2)
    End Sub

    Private Sub Obj_Bt_Zone_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Select_Corps.Click
        MOTEUR.Afficher_Mode(3)

        MOTEUR.CORPS.Afficher_Liste_Toutes_Fiches_Corps("")

    End Sub
    Private Sub ToolStripLabel4_Click(sender As Object, e As EventArgs) Handles ToolStripLabel4.Click
        ' Each click flips the global debug flag. The label turns red while debugging is on and
        ' grey while it is off, and then the release notes are shown.
        _DEBUG = Not _DEBUG
        ToolStripLabel4.ForeColor = IIf(_DEBUG, Color.Red, Color.Gray)

        Dim Msg As String = ""

        Msg &= "2023/05/29 -> Refonte du programme au complet" & vbNewLine
        Msg &= "2023/05/29 -> Ajout du traitement JSON" & vbNewLine
        Msg &= "2023/05/29 -> Optimisation des chargements" & vbNewLine

        MsgBox(Msg, MsgBoxStyle.Information, "Mise a jour")

    End Sub

    Private Sub Obj_Menu_Paint(sender As Object, e As PaintEventArgs) Handles Obj_Menu.Paint

    End Sub
    Private Sub FormMain_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        ' Saves whatever values My.Settings holds when the window closes.
        My.Settings.Save()

    End Sub

    Private Sub BONS_Obj_Icone_AjouterCorps_Click(sender As Object, e As EventArgs) Handles BONS_Obj_Icone_AjouterCorps.Click
        MOTEUR.CORPS.Nouvelle_Fiche_Soins()
        MOTEUR.Afficher_Mode(3)
    End Sub
    Private Sub ToolStripLabel2_Click(sender As Object, e As EventArgs) Handles ToolStripLabel2.Click

    End Sub
    Private Sub Obj_Icone_Tester_Click(sender As Object, e As EventArgs) Handles Obj_Icone_Tester.Click
        Dim Msg As String = "Etes vous sur de vouloir télécharger la nouvelle mise à jour ?"
        Select Case MsgBox(Msg, MsgBoxStyle.YesNoCancel)
            Case MsgBoxResult.Yes
                Dim Update = New Process()
                ' A relative file name, so it is resolved against the process's working directory.
                Update.StartInfo.FileName = "update.bat"
                Update.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                Update.Start()
                End
            Case MsgBoxResult.No
            Case MsgBoxResult.Cancel
        End Select
    End Sub
    Private Sub Obj_Eti_Attente_Click(sender As Object, e As EventArgs) Handles Obj_Eti_Attente.Click

    End Sub
End Class

''' <summary>
''' Edits one session of a body record, marked on a figure whose marker moves with a click. The
''' caller sets SeanceEnQuestion and the two public flags before showing the form, because the Shown
''' handler reads them to pick the visible buttons, fill the operator and settings lists from the
''' shared engine lists and load the session's fields. Any edit or click on the figure marks the
''' session as modified and shows the validate button, which copies the fields back, updates the
''' parent form's session list and closes. A timer keeps redrawing the figure and a numbered badge.
''' </summary>
Public Class Form_Ajout_Soins
    ''' <summary>
    ''' Shared engine state: its CORPS holds the lists, the parent form and the records that every
    ''' handler reads or changes.
    ''' </summary>
    Private MOTEUR As CL_Moteur

    Public SeanceEnQuestion As Cl_FicheCorps.Cl_Seance
    ''' <summary>
    ''' True for a new session: the delete button is hidden, and validation appends a row to the
    ''' parent list instead of updating an existing one.
    ''' </summary>
    Public modeAjoutZone As Boolean = False
    ''' <summary>
    ''' Raised by any edit and tied to the validate button's visibility; a deletion also leaves it
    ''' True when the form closes.
    ''' </summary>
    Public modification As Boolean = False

    Public Sub New(ByRef _m As CL_Moteur)
        MyBase.New()
        InitializeComponent()
        Me.MOTEUR = _m

    End Sub

    ''' <summary>
    ''' All setup runs here, after the caller has set the session and flags; the Load handler does
    ''' nothing.
    ''' </summary>
    Private Sub Form_Ajout_Soins_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Prepare_Les_Objets_Du_Formulaire()

    End Sub
    Private Sub Prepare_Les_Objets_Du_Formulaire()
        Obj_Bt_Supprimer.Visible = Not modeAjoutZone
        Obj_Bt_Valider.Visible = modification
        MOTEUR.CORPS.Redessine(Obj_Img_Corps_Select, SeanceEnQuestion)
        ' Starting the timer begins the periodic redraw of the figure and badge.
        Obj_Animation.Enabled = True

        'Initialisation de la liste des operateurs :
        Obj_Zt_Operateur.Items.Clear()
        ' The combo boxes are refilled from the engine lists, which validation grows with any new
        ' value typed in.
        For Each op As String In MOTEUR.CORPS.LISTE_OPERATEURS
            Obj_Zt_Operateur.Items.Add(op)
        Next

        'Initialisation de la liste des réglages :
        Obj_Zt_Reglages.Items.Clear()
        For Each rgl As String In MOTEUR.CORPS.LISTE_REGLAGES
            Obj_Zt_Reglages.Items.Add(rgl)
        Next

        'Initialisation des textboxs :
        Obj_Zt_Commentaire.Text = SeanceEnQuestion.Commentaire
        ' Setting these texts raises the TextChanged handlers whenever the value differs from the
        ' box's current text; the session is not changed for all that, so the flag and the save
        ' button are put back.
        Obj_Zt_Operateur.Text = SeanceEnQuestion.Operateur
        Obj_Zt_Reglages.Text = SeanceEnQuestion.Reglages
        modification = False : Obj_Bt_Valider.Visible = False

        'Initialisation de la Date :
        If SeanceEnQuestion.Date_Creation <> "" Then
            Obj_Date.Value = SeanceEnQuestion.Date_Creation
        End If

    End Sub

    Private Sub Obj_Img_Corps_Select_MouseMove(sender As Object, e As MouseEventArgs) Handles Obj_Img_Corps_Select.MouseMove
        ' Only stores the latest mouse event on the engine; nothing is redrawn here.
        MOTEUR.CORPS.mouse = e

    End Sub

    Private Sub Obj_Img_Corps_Select_MouseDown(sender As Object, e As MouseEventArgs) Handles Obj_Img_Corps_Select.MouseDown
        MOTEUR.CORPS.Action_Image(sender, e, SeanceEnQuestion)
        ' The session's marker has moved.
        Modification_Donnees()

    End Sub

    Private Sub Obj_Bt_Valider_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Valider.Click
        Dim ligneModif As ListViewItem

        With SeanceEnQuestion
            .Operateur = Trim(Obj_Zt_Operateur.Text)
            ' The picker's text form is stored, so a validated session always has a non-empty
            ' date, which is what the close button and the setup test.
            .Date_Creation = Trim(Obj_Date.Value.ToString)
            .Reglages = Trim(Obj_Zt_Reglages.Text)
            .Commentaire = Trim(Obj_Zt_Commentaire.Text)

            ' Unknown values, an empty one included, are added to the shared lists so they are
            ' offered next time.
            If Not MOTEUR.CORPS.LISTE_OPERATEURS.Contains(.Operateur) Then
                MOTEUR.CORPS.LISTE_OPERATEURS.Add(.Operateur)
            End If
            If Not MOTEUR.CORPS.LISTE_REGLAGES.Contains(.Reglages) Then
                MOTEUR.CORPS.LISTE_REGLAGES.Add(.Reglages)
            End If

            If modeAjoutZone Then
                ' Columns are Id, operator, date, settings and comment, in the order the update
                ' loop below relies on.
                ligneModif = MOTEUR.CORPS.FORM.Obj_Liste_Seances.Items.Add(SeanceEnQuestion.Id.ToString)
                ligneModif.SubItems.Add(SeanceEnQuestion.Operateur)
                ligneModif.SubItems.Add(SeanceEnQuestion.Date_Creation)
                ligneModif.SubItems.Add(SeanceEnQuestion.Reglages)
                ligneModif.SubItems.Add(SeanceEnQuestion.Commentaire)

                ligneModif = Nothing

            Else

                ' The row whose first column equals the Id as text is updated in place; if none
                ' matches, the list is left as it was.
                For Each ligne As ListViewItem In MOTEUR.CORPS.FORM.Obj_Liste_Seances.Items
                    If ligne.SubItems(0).Text = SeanceEnQuestion.Id.ToString Then
                        With SeanceEnQuestion
                            ligne.SubItems(1).Text = .Operateur
                            ligne.SubItems(2).Text = .Date_Creation
                            ligne.SubItems(3).Text = .Reglages
                            ligne.SubItems(4).Text = .Commentaire
                        End With
                        Exit For
                    End If
                Next
            End If
        End With

        ''Le seul élément qui est modifiable dans ce formulaire, 
        ''implique une mise à jour de la liste des seances et du dessin :

        MOTEUR.CORPS.Afficher_Liste_Seances()
        MOTEUR.CORPS.Afficher_Liste_Dessins()

        Me.Close()

    End Sub

    Private Sub Obj_Bt_Supprimer_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Supprimer.Click
        If SeanceEnQuestion IsNot Nothing Then
            ' Only Yes deletes; No and Cancel both keep the session.
            If MsgBox("Etes vous sùr de vouloir supprimer cette zone, ainsi que l'ensemble des informations associées ?", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
                Supprimer_Seance()
            End If
        End If
    End Sub

    Private Sub Supprimer_Seance()
        With MOTEUR.CORPS
            ' The removal on the current record reports success; on failure the form stays open
            ' and nothing is refreshed.
            If .LISTE_FICHES(.idSoin).Supprime_Seance(SeanceEnQuestion.Id) Then
                .Afficher_Liste_Seances()
                .Afficher_Liste_Dessins()

                modification = True
                Me.Close()
            End If

        End With
    End Sub

    Private Sub Obj_Animation_Tick(sender As Object, e As EventArgs) Handles Obj_Animation.Tick
        If SeanceEnQuestion Is Nothing Then Exit Sub

        ' Half-transparent green fill (alpha 128) with a dark green outline 2 pixels wide.
        Dim couleur = Color.FromArgb(128, 0, 255, 0)
        Dim couleurPerim = Color.DarkGreen

        Dim largCircle = 64
        Dim hautCircle = 64

        With Me.MOTEUR.CORPS
            .Redessine(Obj_Img_Corps_Select, Me.SeanceEnQuestion)
        End With

        ' One pixel larger than the circle, since an ellipse drawn 64 wide from 0 reaches pixel
        ' 64.
        Dim imgDraw As New Bitmap(largCircle + 1, hautCircle + 1)
        Dim g As Graphics

        g = Graphics.FromImage(imgDraw)
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias

        Dim p As New SolidBrush(couleur)
        Dim pen As New Pen(couleurPerim, 2)
        Dim x = 0
        Dim y = 0

        g.FillEllipse(p, x, y, largCircle, hautCircle)
        g.DrawEllipse(pen, x, y, largCircle, hautCircle)

        Dim texte = SeanceEnQuestion.Id.ToString
        Dim drawFont As New Font("Arial", 24, FontStyle.Bold)
        Dim hf = g.MeasureString(texte, drawFont)
        ' Centres the Id: a text measuring 30 by 37 starts at (17, 13.5), which becomes the point
        ' (17, 14).
        g.DrawString(texte, drawFont, Brushes.Black, New Point(x + ((largCircle - hf.Width) / 2), y + ((hautCircle - hf.Height) / 2)))
        g.Dispose() : p.Dispose() : pen.Dispose() : drawFont.Dispose()

        ' The previous badge is disposed only after the picture box shows the new one, so each
        ' tick frees the bitmap it replaces.
        Dim ancienne As Image = Obj_Img.Image
        Obj_Img.Image = imgDraw
        If ancienne IsNot Nothing Then ancienne.Dispose()

    End Sub

    Private Sub Obj_Bt_Fermer_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Fermer.Click
        ' Only a session just made by a click on a figure and never validated (no date yet) is
        ' taken away.
        If SeanceEnQuestion.Date_Creation = "" Then Supprimer_Seance()
        Me.Close()
    End Sub

    Private Sub Obj_Zt_Reglages_TextChanged(sender As Object, e As EventArgs) Handles Obj_Zt_Reglages.TextChanged
        Modification_Donnees()
    End Sub

    Private Sub Obj_Zt_Commentaire_TextChanged(sender As Object, e As EventArgs) Handles Obj_Zt_Commentaire.TextChanged
        Modification_Donnees()
    End Sub

    Private Sub Obj_Zt_Operateur_TextChanged(sender As Object, e As EventArgs) Handles Obj_Zt_Operateur.TextChanged
        Modification_Donnees()
    End Sub

    ''' <summary>
    ''' Every change path goes through here, so the validate button appears as soon as anything
    ''' differs.
    ''' </summary>
    Private Sub Modification_Donnees()
        modification = True
        Obj_Bt_Valider.Visible = True

    End Sub

    Private Sub Form_Ajout_Soins_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Ajout_Soins
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Ajout_Soins))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Obj_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Obj_Zt_Commentaire = New System.Windows.Forms.TextBox()
        Me.Obj_Zt_Reglages = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Obj_Zt_Operateur = New System.Windows.Forms.ComboBox()
        Me.Obj_Bt_Valider = New System.Windows.Forms.Button()
        Me.Obj_Bt_Supprimer = New System.Windows.Forms.Button()
        Me.Obj_Animation = New System.Windows.Forms.Timer(Me.components)
        Me.Obj_Bt_Fermer = New System.Windows.Forms.Button()
        Me.Obj_Img = New System.Windows.Forms.PictureBox()
        Me.Obj_Img_Corps_Select = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Obj_Img, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Obj_Img_Corps_Select, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Obj_Img)
        Me.GroupBox1.Controls.Add(Me.Obj_Date)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Commentaire)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Reglages)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Operateur)
        Me.GroupBox1.Location = New System.Drawing.Point(259, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(418, 322)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Information sur le soin :"
        '
        'Obj_Date
        '
        Me.Obj_Date.Location = New System.Drawing.Point(189, 31)
        Me.Obj_Date.Name = "Obj_Date"
        Me.Obj_Date.Size = New System.Drawing.Size(223, 20)
        Me.Obj_Date.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(147, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Date :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Commentaire / Avis Client :"
        '
        'Obj_Zt_Commentaire
        '
        Me.Obj_Zt_Commentaire.Location = New System.Drawing.Point(18, 152)
        Me.Obj_Zt_Commentaire.MaxLength = 1024
        Me.Obj_Zt_Commentaire.Multiline = True
        Me.Obj_Zt_Commentaire.Name = "Obj_Zt_Commentaire"
        Me.Obj_Zt_Commentaire.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Obj_Zt_Commentaire.Size = New System.Drawing.Size(394, 164)
        Me.Obj_Zt_Commentaire.TabIndex = 4
        '
        'Obj_Zt_Reglages
        '
        Me.Obj_Zt_Reglages.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Obj_Zt_Reglages.FormattingEnabled = True
        Me.Obj_Zt_Reglages.Location = New System.Drawing.Point(189, 84)
        Me.Obj_Zt_Reglages.Name = "Obj_Zt_Reglages"
        Me.Obj_Zt_Reglages.Size = New System.Drawing.Size(223, 21)
        Me.Obj_Zt_Reglages.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(119, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Réglage(s) :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(123, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Opérateur :"
        '
        'Obj_Zt_Operateur
        '
        Me.Obj_Zt_Operateur.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Obj_Zt_Operateur.FormattingEnabled = True
        Me.Obj_Zt_Operateur.Location = New System.Drawing.Point(189, 57)
        Me.Obj_Zt_Operateur.Name = "Obj_Zt_Operateur"
        Me.Obj_Zt_Operateur.Size = New System.Drawing.Size(223, 21)
        Me.Obj_Zt_Operateur.TabIndex = 0
        '
        'Obj_Bt_Valider
        '
        Me.Obj_Bt_Valider.Location = New System.Drawing.Point(579, 340)
        Me.Obj_Bt_Valider.Name = "Obj_Bt_Valider"
        Me.Obj_Bt_Valider.Size = New System.Drawing.Size(98, 23)
        Me.Obj_Bt_Valider.TabIndex = 3
        Me.Obj_Bt_Valider.Text = "&Enregistrer"
        Me.Obj_Bt_Valider.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Supprimer
        '
        Me.Obj_Bt_Supprimer.Location = New System.Drawing.Point(492, 340)
        Me.Obj_Bt_Supprimer.Name = "Obj_Bt_Supprimer"
        Me.Obj_Bt_Supprimer.Size = New System.Drawing.Size(81, 23)
        Me.Obj_Bt_Supprimer.TabIndex = 4
        Me.Obj_Bt_Supprimer.Text = "&Supprimer"
        Me.Obj_Bt_Supprimer.UseVisualStyleBackColor = True
        '
        'Obj_Animation
        '
        '
        'Obj_Bt_Fermer
        '
        Me.Obj_Bt_Fermer.Location = New System.Drawing.Point(259, 340)
        Me.Obj_Bt_Fermer.Name = "Obj_Bt_Fermer"
        Me.Obj_Bt_Fermer.Size = New System.Drawing.Size(104, 23)
        Me.Obj_Bt_Fermer.TabIndex = 5
        Me.Obj_Bt_Fermer.Text = "&Fermer"
        Me.Obj_Bt_Fermer.UseVisualStyleBackColor = True
        '
        'Obj_Img
        '
        Me.Obj_Img.Location = New System.Drawing.Point(18, 31)
        Me.Obj_Img.Name = "Obj_Img"
        Me.Obj_Img.Size = New System.Drawing.Size(46, 47)
        Me.Obj_Img.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Obj_Img.TabIndex = 11
        Me.Obj_Img.TabStop = False
        '
        'Obj_Img_Corps_Select
        '
        Me.Obj_Img_Corps_Select.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Obj_Img_Corps_Select.Image = My.Resources.Resources.modele1
        Me.Obj_Img_Corps_Select.Location = New System.Drawing.Point(12, 12)
        Me.Obj_Img_Corps_Select.Name = "Obj_Img_Corps_Select"
        Me.Obj_Img_Corps_Select.Size = New System.Drawing.Size(241, 351)
        Me.Obj_Img_Corps_Select.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Obj_Img_Corps_Select.TabIndex = 1
        Me.Obj_Img_Corps_Select.TabStop = False
        Me.Obj_Img_Corps_Select.Tag = "1"
        '
        'Form_Ajout_Soins
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 372)
        Me.ControlBox = False
        Me.Controls.Add(Me.Obj_Bt_Fermer)
        Me.Controls.Add(Me.Obj_Bt_Supprimer)
        Me.Controls.Add(Me.Obj_Bt_Valider)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Obj_Img_Corps_Select)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Ajout_Soins"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Paramètre du soin"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Obj_Img, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Obj_Img_Corps_Select, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Obj_Img_Corps_Select As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Obj_Zt_Commentaire As TextBox
    Friend WithEvents Obj_Zt_Reglages As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Obj_Zt_Operateur As ComboBox
    Friend WithEvents Obj_Date As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents Obj_Bt_Valider As Button
    Friend WithEvents Obj_Bt_Supprimer As Button
    Friend WithEvents Obj_Animation As Timer
    Friend WithEvents Obj_Bt_Fermer As Button
    Friend WithEvents Obj_Img As PictureBox
End Class

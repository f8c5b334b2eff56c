<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Ajout_Produit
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
        Me.Obj_Bt_Fermer = New System.Windows.Forms.Button()
        Me.Obj_Bt_Supprimer = New System.Windows.Forms.Button()
        Me.Obj_Bt_Valider = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Obj_Zt_Produit = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Obj_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Obj_Zt_Operateur = New System.Windows.Forms.ComboBox()
        Me.Obj_Opt_Vendu = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Obj_Bt_Fermer
        '
        Me.Obj_Bt_Fermer.Location = New System.Drawing.Point(12, 188)
        Me.Obj_Bt_Fermer.Name = "Obj_Bt_Fermer"
        Me.Obj_Bt_Fermer.Size = New System.Drawing.Size(104, 23)
        Me.Obj_Bt_Fermer.TabIndex = 9
        Me.Obj_Bt_Fermer.Text = "&Fermer"
        Me.Obj_Bt_Fermer.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Supprimer
        '
        Me.Obj_Bt_Supprimer.Location = New System.Drawing.Point(168, 188)
        Me.Obj_Bt_Supprimer.Name = "Obj_Bt_Supprimer"
        Me.Obj_Bt_Supprimer.Size = New System.Drawing.Size(81, 23)
        Me.Obj_Bt_Supprimer.TabIndex = 8
        Me.Obj_Bt_Supprimer.Text = "&Supprimer"
        Me.Obj_Bt_Supprimer.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Valider
        '
        Me.Obj_Bt_Valider.Location = New System.Drawing.Point(255, 188)
        Me.Obj_Bt_Valider.Name = "Obj_Bt_Valider"
        Me.Obj_Bt_Valider.Size = New System.Drawing.Size(98, 23)
        Me.Obj_Bt_Valider.TabIndex = 7
        Me.Obj_Bt_Valider.Text = "&Enregistrer"
        Me.Obj_Bt_Valider.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Obj_Opt_Vendu)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Produit)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Obj_Date)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_Operateur)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(341, 170)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Information sur le soin :"
        '
        'Obj_Zt_Produit
        '
        Me.Obj_Zt_Produit.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Obj_Zt_Produit.FormattingEnabled = True
        Me.Obj_Zt_Produit.Location = New System.Drawing.Point(112, 28)
        Me.Obj_Zt_Produit.Name = "Obj_Zt_Produit"
        Me.Obj_Zt_Produit.Size = New System.Drawing.Size(223, 21)
        Me.Obj_Zt_Produit.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(60, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Produit :"
        '
        'Obj_Date
        '
        Me.Obj_Date.Location = New System.Drawing.Point(112, 55)
        Me.Obj_Date.Name = "Obj_Date"
        Me.Obj_Date.Size = New System.Drawing.Size(223, 20)
        Me.Obj_Date.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(70, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Date :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(46, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Opérateur :"
        '
        'Obj_Zt_Operateur
        '
        Me.Obj_Zt_Operateur.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Obj_Zt_Operateur.FormattingEnabled = True
        Me.Obj_Zt_Operateur.Location = New System.Drawing.Point(112, 81)
        Me.Obj_Zt_Operateur.Name = "Obj_Zt_Operateur"
        Me.Obj_Zt_Operateur.Size = New System.Drawing.Size(223, 21)
        Me.Obj_Zt_Operateur.TabIndex = 0
        '
        'Obj_Opt_Vendu
        '
        Me.Obj_Opt_Vendu.AutoSize = True
        Me.Obj_Opt_Vendu.Location = New System.Drawing.Point(278, 108)
        Me.Obj_Opt_Vendu.Name = "Obj_Opt_Vendu"
        Me.Obj_Opt_Vendu.Size = New System.Drawing.Size(57, 17)
        Me.Obj_Opt_Vendu.TabIndex = 13
        Me.Obj_Opt_Vendu.Text = "Vendu"
        Me.Obj_Opt_Vendu.UseVisualStyleBackColor = True
        '
        'Form_Ajout_Produit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(365, 219)
        Me.ControlBox = False
        Me.Controls.Add(Me.Obj_Bt_Fermer)
        Me.Controls.Add(Me.Obj_Bt_Supprimer)
        Me.Controls.Add(Me.Obj_Bt_Valider)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form_Ajout_Produit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Produit proposé"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Obj_Bt_Fermer As Button
    Friend WithEvents Obj_Bt_Supprimer As Button
    Friend WithEvents Obj_Bt_Valider As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Obj_Date As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Obj_Zt_Operateur As ComboBox
    Friend WithEvents Obj_Zt_Produit As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Obj_Opt_Vendu As CheckBox
End Class

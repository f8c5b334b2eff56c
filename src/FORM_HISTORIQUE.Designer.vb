<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Historique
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
        Me.HISTORIQUE_TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Obj_Liste_Historique = New System.Windows.Forms.ListView()
        Me.ColumnHeader46 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader54 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader55 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader56 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader57 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Cadre_Historique = New System.Windows.Forms.Panel()
        Me.HISTORIQUE_TabControl1.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.Obj_Cadre_Historique.SuspendLayout()
        Me.SuspendLayout()
        '
        'HISTORIQUE_TabControl1
        '
        Me.HISTORIQUE_TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HISTORIQUE_TabControl1.Controls.Add(Me.TabPage10)
        Me.HISTORIQUE_TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.HISTORIQUE_TabControl1.Name = "HISTORIQUE_TabControl1"
        Me.HISTORIQUE_TabControl1.SelectedIndex = 0
        Me.HISTORIQUE_TabControl1.Size = New System.Drawing.Size(782, 485)
        Me.HISTORIQUE_TabControl1.TabIndex = 20
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Obj_Liste_Historique)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(774, 459)
        Me.TabPage10.TabIndex = 0
        Me.TabPage10.Text = "Historique"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Obj_Liste_Historique
        '
        Me.Obj_Liste_Historique.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader46, Me.ColumnHeader54, Me.ColumnHeader55, Me.ColumnHeader56, Me.ColumnHeader57})
        Me.Obj_Liste_Historique.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Obj_Liste_Historique.FullRowSelect = True
        Me.Obj_Liste_Historique.GridLines = True
        Me.Obj_Liste_Historique.HideSelection = False
        Me.Obj_Liste_Historique.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Liste_Historique.Name = "Obj_Liste_Historique"
        Me.Obj_Liste_Historique.Size = New System.Drawing.Size(768, 453)
        Me.Obj_Liste_Historique.TabIndex = 4
        Me.Obj_Liste_Historique.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Historique.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader46
        '
        Me.ColumnHeader46.Text = ""
        Me.ColumnHeader46.Width = 25
        '
        'ColumnHeader54
        '
        Me.ColumnHeader54.Text = "Date"
        Me.ColumnHeader54.Width = 120
        '
        'ColumnHeader55
        '
        Me.ColumnHeader55.Text = "Categorie"
        Me.ColumnHeader55.Width = 100
        '
        'ColumnHeader56
        '
        Me.ColumnHeader56.Text = "Description"
        Me.ColumnHeader56.Width = 200
        '
        'ColumnHeader57
        '
        Me.ColumnHeader57.Text = "IP"
        Me.ColumnHeader57.Width = 90
        '
        'Obj_Cadre_Historique
        '
        Me.Obj_Cadre_Historique.Controls.Add(Me.HISTORIQUE_TabControl1)
        Me.Obj_Cadre_Historique.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Obj_Cadre_Historique.Location = New System.Drawing.Point(0, 0)
        Me.Obj_Cadre_Historique.Name = "Obj_Cadre_Historique"
        Me.Obj_Cadre_Historique.Size = New System.Drawing.Size(806, 509)
        Me.Obj_Cadre_Historique.TabIndex = 21
        '
        'Form_Historique
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(806, 509)
        Me.Controls.Add(Me.Obj_Cadre_Historique)
        Me.Name = "Form_Historique"
        Me.Text = "Form_Historique"
        Me.HISTORIQUE_TabControl1.ResumeLayout(false)
        Me.TabPage10.ResumeLayout(false)
        Me.Obj_Cadre_Historique.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents HISTORIQUE_TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Obj_Liste_Historique As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader46 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader54 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader55 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader56 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader57 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Cadre_Historique As System.Windows.Forms.Panel
End Class

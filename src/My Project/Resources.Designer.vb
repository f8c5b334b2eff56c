'------------------------------------------------------------------------------
' Strongly typed access to the images of My Project/Resources.resx (blank placeholders under
' src/Resources).
'------------------------------------------------------------------------------

Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ObvaRel.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property refresh() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refresh"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property client__1_() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("client__1_"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property carte_cadeau() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("carte_cadeau"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property test() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("test"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property corps__1_() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("corps__1_"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property archiver() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("archiver"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bs() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bs"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logo_bs_instituts_et_spa_Plan_de_travail_1_scaled_1_p7g2xpm0qelpxviv0nuz2ld781le5df0vgu79v6qrk() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Logo_bs_instituts_et_spa_Plan_de_travail_1_scaled_1_p7g2xpm0qelpxviv0nuz2ld781le5df0vgu79v6qrk"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icone_valide() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icone_valide"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icone_invalide() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icone_invalide"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nouveau_badge() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("nouveau_badge"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cado() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cado"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property modele1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("modele1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace

Imports System.IO
Imports ObvaRel

''' <summary>
''' Jobs 1 to 7: the start and its licence check, the views, refresh, the toolbar, the version
''' label and the display preferences.
''' </summary>
Public Class TestsProgramme

    <Fact>
    Public Sub Demarrage_Sur_Les_Clients_Puis_Licence_Refusee()
        Dim b = Banc.Demarrer()
        Assert.True(b.Ui(Function() b.MOTEUR.CLIENTS.FORM.Obj_Cadre_Clients.Visible))
        Assert.Equal(CL_Moteur.ENUM_Mode.Clients, b.MOTEUR.Mode_Selection)
        Assert.Equal("BSAB", b.MOTEUR.CLIENTS.FORM.CLIENTS_Obj_Zt_TagCode.Text)

        ' The first check registers the site, inactive; the next finds it inactive.
        Assert.False(b.Ui(Function() b.MOTEUR.Controle_Acces()))
        Assert.StartsWith("Votre site Renrerio vient d'être enregistré", b.Messages(0))
        Assert.EndsWith("IP SITE : 127.0.0.1", b.Messages(0))
        Assert.False(b.Ui(Function() b.MOTEUR.Controle_Acces()))
        Assert.StartsWith("Votre site n'est pas activé.", b.Messages(1))
        Assert.Equal({"127.0.0.1"}, b.Serveur.Acces)
        Assert.DoesNotContain("(", b.FORM.Text)
    End Sub

End Class

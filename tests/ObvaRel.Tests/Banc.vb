Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports Newtonsoft.Json.Linq
Imports ObvaRel

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The test bench: the web service stand-in on 127.0.0.1, and FormMain created as My.Application
''' creates it, on a UI thread of its own. Its Shown handler (which runs the licence check, refused
''' by the stand-in, then ends the process) is taken off; the bench does what that handler does
''' once the check has passed. Message boxes are closed and kept in Messages; a dialog that a test
''' waits for is handed to it while open.
''' </summary>
Public Class Banc

    Private Shared ReadOnly instance As New Lazy(Of Banc)(Function() New Banc())

    Public ReadOnly Serveur As ServeurWeb.Serveur
    Public ReadOnly Url As String
    Public FORM As FormMain
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The answer given to a Yes/No/Cancel message box.</summary>
    Public Reponse As MsgBoxResult = MsgBoxResult.Yes
    ''' <summary>The view, the clients frame, the tag field and the loading panel once started.</summary>
    Public Etat_Au_Demarrage As String
    Private ReadOnly dialogues As New Dictionary(Of Type, Action(Of Form))
    Private ReadOnly vus As New HashSet(Of Form)
    ' Held here so that the collector leaves it running.
    Private minuterie As Windows.Forms.Timer

    Public ReadOnly Property MOTEUR As CL_Moteur
        Get
            Return FORM.MOTEUR
        End Get
    End Property

    ''' <summary>
    ''' The bench, ready for a test: no message kept, Yes as answer, no loading panel left up.
    ''' </summary>
    Public Shared Function Demarrer() As Banc
        Dim b As Banc = instance.Value
        b.Messages.Clear()
        b.Reponse = MsgBoxResult.Yes
        b.Ui(Sub() If b.FORM.Obj_Panneau_Chargement.Visible Then b.MOTEUR.Cacher_Chargement(""))
        Return b
    End Function

    Private Sub New()
        Dim libre As New TcpListener(IPAddress.Loopback, 0)
        libre.Start()
        Dim port As Integer = CType(libre.LocalEndpoint, IPEndPoint).Port
        libre.Stop()
        Serveur = New ServeurWeb.Serveur(port)
        Url = "http://127.0.0.1:" & port & "/"

        Dim pret As New ManualResetEventSlim()
        Dim fil As New Thread(Sub()
                                  ' An exception left to the message loop is kept, not shown in a dialog that waits.
                                  AddHandler Application.ThreadException, Sub(s, e) Messages.Add("L'application a rencontré une erreur inattendue. " & e.Exception.ToString())
                                  FORM = New FormMain()
                                  Dim shown As MethodInfo = GetType(FormMain).GetMethod("FormMain_Shown", BindingFlags.Instance Or BindingFlags.NonPublic)
                                  GetType(Form).GetEvent("Shown").RemoveEventHandler(FORM, [Delegate].CreateDelegate(GetType(EventHandler), FORM, shown))
                                  minuterie = New Windows.Forms.Timer With {.Interval = 50}
                                  AddHandler minuterie.Tick, AddressOf Surveiller
                                  minuterie.Start()
                                  AddHandler FORM.Shown, Sub()
                                                             MOTEUR.serveurUrl = Url
                                                             MOTEUR.Initialisation_Application()
                                                             MOTEUR.CLIENTS.Afficher_Fiche_Client("", True, True)
                                                             MOTEUR.Afficher_Mode(0)
                                                             ' A passed Controle_Acces: its loading panel, without its call.
                                                             MOTEUR.Montrer_Chargement("")
                                                             MOTEUR.Cacher_Chargement("")
                                                             MOTEUR.formulairePret = True
                                                             Etat_Au_Demarrage = String.Join(";", MOTEUR.Mode_Selection, MOTEUR.CLIENTS.FORM.Obj_Cadre_Clients.Visible,
                                                                                             MOTEUR.CLIENTS.FORM.CLIENTS_Obj_Zt_TagCode.Text, FORM.Obj_Panneau_Chargement.Visible)
                                                             pret.Set()
                                                         End Sub
                                  Application.Run(FORM)
                              End Sub) With {.IsBackground = True}
        fil.SetApartmentState(ApartmentState.STA)
        fil.Start()
        pret.Wait()
    End Sub

    Private Sub Surveiller(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.GetType().Name = "MessageBoxForm" Then
                If Not f.Visible Or f.DialogResult <> DialogResult.None Then Continue For
                Messages.Add(CStr(Champ(f, "msgbox_text")))
                f.DialogResult = If(Champ(f, "msgbox_buttons").ToString() = "OK", DialogResult.OK, CType(Reponse, DialogResult))
            ElseIf f.Visible AndAlso dialogues.ContainsKey(f.GetType()) Then
                ' Handed over on the tick after the one that first sees it, once its Shown has run.
                If vus.Add(f) Then Continue For
                Dim action As Action(Of Form) = dialogues(f.GetType())
                dialogues.Remove(f.GetType())
                ' Posted rather than run here: a message box that it opens is then closed by the
                ' next ticks, which do not come while this one runs.
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    Try
                                                        action(f)
                                                    Catch ex As Exception
                                                        Messages.Add("Dialogue : " & ex.ToString())
                                                        f.Close()
                                                    End Try
                                                End Sub))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the action on the UI thread, as an event of the program would, and hands its
    ''' exception back to the test.
    ''' </summary>
    Public Sub Ui(action As Action)
        If Not FORM.InvokeRequired Then
            action()
            Return
        End If
        Dim erreur As Exception = Nothing
        Dim fin As IAsyncResult = FORM.BeginInvoke(New MethodInvoker(Sub()
                                                                         Try
                                                                             action()
                                                                         Catch ex As Exception
                                                                             erreur = ex
                                                                         End Try
                                                                     End Sub))
        If Not fin.AsyncWaitHandle.WaitOne(30000) Then Throw New TimeoutException("Toujours sur le fil de l'interface : " & String.Join(" | ", Messages))
        If erreur IsNot Nothing Then Throw New InvalidOperationException(erreur.ToString(), erreur)
    End Sub

    Public Function Ui(Of T)(fonction As Func(Of T)) As T
        Dim resultat As T
        Ui(Sub() resultat = fonction())
        Return resultat
    End Function

    ''' <summary>
    ''' The next dialog of type T that opens is handed to the action (which closes it).
    ''' </summary>
    Public Sub Au_Dialogue(Of T As Form)(action As Action(Of T))
        dialogues(GetType(T)) = Sub(f) action(CType(f, T))
    End Sub

    ''' <summary>
    ''' Calls a handler or method of the program by name, public or not.
    ''' </summary>
    Public Function Appeler(objet As Object, nom As String, ParamArray arguments As Object()) As Object
        Return Ui(Function() objet.GetType().GetMethod(nom, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(objet, arguments))
    End Function

    ''' <summary>
    ''' The error boxes shown by Fct_Outils.DEBUG_EXTRACT.
    ''' </summary>
    Public Function Erreurs() As List(Of String)
        Return Messages.Where(Function(m) m.StartsWith("L'application a rencontré une erreur inattendue.")).ToList()
    End Function

    ''' <summary>
    ''' Runs the action with the program pointed at a closed port of 127.0.0.1, as when the service
    ''' can't be reached. An error that leaves the program's handler is let go: the test looks at
    ''' what the window shows afterwards.
    ''' </summary>
    Public Sub Sans_Service(action As Action)
        MOTEUR.serveurUrl = "http://127.0.0.1:1/"
        Try
            action()
        Catch ex As InvalidOperationException
        Finally
            MOTEUR.serveurUrl = Url
        End Try
    End Sub

    ''' <summary>
    ''' Puts rows in the stand-in, as earlier inserts would have.
    ''' </summary>
    Public Sub Client(id As String, debut As Date, fin As Date, systeme As String, Optional nom As String = "")
        Serveur.Clients.Add(JObject.FromObject(New With {.id = id, .nom = nom, .prenom = "", .adresse = "", .telephone = "", .date_creation = debut.ToString("dd/MM/yyyy"),
                                                         .date_expiration = fin.ToString("dd/MM/yyyy"), .systeme = systeme, .defaut_paiement = 0}))
    End Sub

    Public Sub Bon(id As String, achat As Date, utilise As Integer)
        Serveur.Bons.Add(JObject.FromObject(New With {.id = id, .date_creation = achat.ToString("dd/MM/yyyy"), .utiliser = utilise, .source = 1, .ddc = "", .description = "", .sujet = "", .etat = 1}))
    End Sub

    Public Sub Commentaire(id_categorie As String, description As String)
        Serveur.Commentaires.Insert(0, JObject.FromObject(New With {.id_commentaire = 1000 + Serveur.Commentaires.Count, .id_categorie = id_categorie, .categorie = 0, .source = 0,
                                                                    .date_creation = "01/12/2026 10:00:00", .description = description, .ip = "127.0.0.1", .etat = 1}))
    End Sub

    Public Shared Function Champ(objet As Object, nom As String) As Object
        Return objet.GetType().GetField(nom, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(objet)
    End Function

End Class

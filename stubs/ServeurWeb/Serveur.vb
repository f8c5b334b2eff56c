' Stand-in for the web service that ObvaRel calls (the real one cannot be had here). It answers
' the eight "<name>_json.php" pages on 127.0.0.1 as ../shared/SERVEUR.md describes them: rows
' are kept in memory and every answer is computed from what was sent. The site activation check
' (secure_json.php) always refuses: a site is registered, never activated.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading
Imports Newtonsoft.Json.Linq

Public Class Serveur

    Public ReadOnly Acces As New List(Of String)
    Public ReadOnly Clients As New List(Of JObject)
    Public ReadOnly Commentaires As New List(Of JObject)
    Public ReadOnly Cadeaux As New List(Of JObject)
    Public ReadOnly Bons As New List(Of JObject)
    Public ReadOnly Corps As New List(Of JObject)
    Public ReadOnly Logs As New List(Of JObject)

    Private ReadOnly fichierAcces As String
    Private ReadOnly ecoute As New HttpListener

    Private Shared ReadOnly CHAMPS_CLIENT As String() = {"Nom", "Prenom", "Adresse", "Telephone", "Date_Creation", "Date_Expiration", "Systeme", "Defaut_Paiement"}
    Private Shared ReadOnly CHAMPS_BON As String() = {"Date_Creation", "Utiliser", "Source"}
    Private Shared ReadOnly CHAMPS_CORPS As String() = {"Date_Creation", "Nom_Prenom", "Liste_Soins", "Nb_Seances", "Paiements", "Programme", "Commentaire=commentaires", "Donnees_Seances", "Donnees_Produits"}

    Public Sub New(port As Integer, Optional fichier_acces As String = Nothing)
        fichierAcces = fichier_acces
        If fichierAcces IsNot Nothing AndAlso File.Exists(fichierAcces) Then Acces.AddRange(File.ReadAllLines(fichierAcces))
        ecoute.Prefixes.Add("http://127.0.0.1:" & port & "/")
        ecoute.Start()
        Dim fil As New Thread(AddressOf Boucle) With {.IsBackground = True}
        fil.Start()
    End Sub

    Private Sub Boucle()
        While ecoute.IsListening
            Dim ctx As HttpListenerContext = ecoute.GetContext()
            Dim statut As Integer = 200
            Dim texte As String
            Try
                Dim requete As JObject = JObject.Parse(New StreamReader(ctx.Request.InputStream, Encoding.UTF8).ReadToEnd())
                Dim page As String = ctx.Request.Url.Segments.Last()
                SyncLock Me
                    texte = Traiter(page, Champ(requete, "Methode"), requete, ctx.Request.RemoteEndPoint.Address.ToString()).ToString()
                End SyncLock
            Catch ex As Exception
                statut = 500
                texte = ex.Message
            End Try
            Dim octets As Byte() = Encoding.UTF8.GetBytes(texte)
            ctx.Response.StatusCode = statut
            ctx.Response.ContentType = "application/json; charset=utf-8"
            ctx.Response.OutputStream.Write(octets, 0, octets.Length)
            ctx.Response.Close()
        End While
    End Sub

    Private Function Traiter(page As String, methode As String, p As JObject, ip As String) As JObject
        Select Case page & "/" & methode
            Case "secure_json.php/get"
                Dim lignes = Acces.Where(Function(a) a = ip).Select(Function(a) Site(a))
                Return Liste("ACCES", lignes)
            Case "secure_json.php/insert"
                If Not Acces.Contains(ip) Then
                    Acces.Add(ip)
                    If fichierAcces IsNot Nothing Then File.WriteAllLines(fichierAcces, Acces)
                    Journal("ACCES", "Enregistrement du site " & ip, ip)
                End If
                Return New JObject(New JProperty("ACCES", New JArray(Site(ip))))

            Case "clients_json.php/get"
                Return Liste("CLIENT", Lignes(Clients, p, "Id", "id").Select(Function(c) Vue_Client(c)))
            Case "clients_json.php/insert"
                Return Ajouter(Clients, p, "Id", CHAMPS_CLIENT, "CLIENT", Nothing, ip)
            Case "clients_json.php/update"
                Return Modifier(Clients, p, "Id", CHAMPS_CLIENT, "CLIENT", 0, ip)

            Case "commentaires_json.php/get"
                Dim categorie As String = Champ(p, "Id_Categorie")
                Return Liste("COMMENTAIRE", Commentaires.Where(Function(c) Champ(c, "id_categorie") = categorie And Champ(c, "etat") = "1"))
            Case "commentaires_json.php/insert"
                Commenter(Champ(p, "Id_Categorie"), p("Categorie"), Champ(p, "Description"), p("Etat_Commentaire"), p("Source"), ip)
                Journal("COMMENTAIRE", "Ajout d'un commentaire sur " & Champ(p, "Id_Categorie"), ip)
                Return Resultat(1)
            Case "commentaires_json.php/delete"
                Dim commentaire = Commentaires.FirstOrDefault(Function(c) Champ(c, "id_commentaire") = Champ(p, "Id_Commentaire"))
                If commentaire Is Nothing Then Return Resultat(0)
                commentaire("etat") = 0
                Journal("COMMENTAIRE", "Suppression du commentaire " & Champ(commentaire, "id_commentaire") & " sur " & Champ(commentaire, "id_categorie"), ip)
                Return Resultat(1)

            Case "cadeaux_json.php/get"
                Dim client As String = Champ(p, "id_client")
                Return Liste("CADEAU", Cadeaux.Where(Function(c) Champ(c, "id_client") = client))
            Case "cadeaux_json.php/update"
                Dim client As String = Champ(p, "Id")
                Dim mois As String = Champ(p, "Date_Creation")
                Dim cadeau = Cadeaux.FirstOrDefault(Function(c) Champ(c, "id_client") = client And Champ(c, "Date_Utilisation") = mois)
                If cadeau IsNot Nothing Then
                    Cadeaux.Remove(cadeau)
                    Journal("CADEAU", "Annulation du cadeau de " & mois & " du client " & client, ip)
                    Return Resultat(2)
                End If
                Cadeaux.Insert(0, New JObject(New JProperty("id_client", client), New JProperty("Date_Utilisation", mois),
                                              New JProperty("Date_Creation", Maintenant()), New JProperty("IP", ip), New JProperty("Commentaire", "")))
                Journal("CADEAU", "Cadeau de " & mois & " du client " & client, ip)
                Return Resultat(1)

            Case "bons_json.php/get"
                Return Liste("BON", Lignes(Bons, p, "Id", "id").Select(Function(b) Vue_Bon(b)))
            Case "bons_json.php/insert"
                Return Ajouter(Bons, p, "Id", CHAMPS_BON, "BON", New JObject(New JProperty("ddc", ""), New JProperty("description", ""), New JProperty("sujet", ""), New JProperty("etat", 1)), ip)
            Case "bons_json.php/update"
                Dim bon = Bons.FirstOrDefault(Function(b) Champ(b, "id") = Champ(p, "Id"))
                Dim utilise_avant As Boolean = bon IsNot Nothing AndAlso Champ(bon, "utiliser") = "1"
                Dim retour = Modifier(Bons, p, "Id", CHAMPS_BON, "BON", 1, ip)
                If bon IsNot Nothing AndAlso Not utilise_avant AndAlso Champ(bon, "utiliser") = "1" Then bon("ddc") = Maintenant()
                Return retour

            Case "corps_json.php/get"
                Return Liste("CORPS_FICHE", Lignes(Corps, p, "Id", "id"))
            Case "corps_json.php/insert"
                Dim index As Integer = If(Corps.Count = 0, 1, Corps.Max(Function(c) CInt(c("id"))) + 1)
                p("Id_Soins") = index
                Ajouter(Corps, p, "Id_Soins", CHAMPS_CORPS, "CORPS", Nothing, ip)
                Return New JObject(New JProperty("RESULTAT", New JObject(New JProperty("nb", 1), New JProperty("index", index))))
            Case "corps_json.php/update"
                Return Modifier(Corps, p, "Id_Soins", CHAMPS_CORPS, "CORPS", -1, ip)

            Case "logs_json.php/get"
                Return Liste("LOG", Logs)
        End Select
        Throw New InvalidOperationException("Page ou méthode inconnue : " & page & " / " & methode)
    End Function

    ''' <summary>
    ''' Adds a row keyed by the request's cle field, or answers nb 0 when that key exists.
    ''' </summary>
    Private Function Ajouter(table As List(Of JObject), p As JObject, cle As String, champs As String(), categorie As String, autres As JObject, ip As String) As JObject
        Dim id As String = Champ(p, cle)
        If table.Any(Function(l) Champ(l, "id") = id) Then Return Resultat(0)
        Dim ligne As New JObject(New JProperty("id", p(cle)))
        Copier(p, ligne, champs)
        If autres IsNot Nothing Then ligne.Merge(autres)
        table.Add(ligne)
        Journal(categorie, "Ajout de " & id, ip)
        Return Resultat(1)
    End Function

    ''' <summary>
    ''' Updates the row keyed by the request's cle field (nb 0 when unknown, and for a voucher (1)
    ''' that already holds every value sent), logs what changed and, for a client (0) or a
    ''' voucher (1), adds that as a modification comment (Source 1).
    ''' </summary>
    Private Function Modifier(table As List(Of JObject), p As JObject, cle As String, champs As String(), categorie As String, categorie_commentaire As Integer, ip As String) As JObject
        Dim id As String = Champ(p, cle)
        Dim ligne = table.FirstOrDefault(Function(l) Champ(l, "id") = id)
        If ligne Is Nothing Then Return Resultat(0)
        Dim changements As String = String.Join(", ", Copier(p, ligne, champs))
        If changements = "" And categorie_commentaire = 1 Then Return Resultat(0)
        If changements = "" Then changements = "aucun changement"
        If categorie_commentaire >= 0 Then Commenter(id, categorie_commentaire, "Modification : " & changements, 1, 1, ip)
        Journal(categorie, "Modification de " & id & " : " & changements, ip)
        Return Resultat(1)
    End Function

    ''' <summary>
    ''' Copies each request field ("Nom", or "Commentaire=commentaires" where the row's name
    ''' differs) into the row, lower-cased, and returns the fields whose value changed.
    ''' </summary>
    Private Function Copier(p As JObject, ligne As JObject, champs As String()) As List(Of String)
        Dim changements As New List(Of String)
        For Each champ_requete As String In champs
            Dim noms As String() = champ_requete.Split("="c)
            Dim nom As String = If(noms.Length > 1, noms(1), noms(0).ToLower())
            If p(noms(0)) Is Nothing Then Continue For
            If ligne(nom) IsNot Nothing AndAlso Champ(ligne, nom) <> Champ(p, noms(0)) Then changements.Add(nom & " " & Champ(ligne, nom) & " -> " & Champ(p, noms(0)))
            ligne(nom) = p(noms(0))
        Next
        Return changements
    End Function

    Private Sub Commenter(id_categorie As String, categorie As JToken, description As String, etat As JToken, source As JToken, ip As String)
        Dim numero As Integer = Commentaires.Count + 1
        Commentaires.Insert(0, New JObject(New JProperty("id_commentaire", numero), New JProperty("id_categorie", id_categorie),
                                           New JProperty("categorie", categorie), New JProperty("source", source),
                                           New JProperty("date_creation", Maintenant()), New JProperty("description", description),
                                           New JProperty("ip", ip), New JProperty("etat", etat)))
    End Sub

    Private Function Dernier_Commentaire(id As String) As String
        Dim commentaire = Commentaires.FirstOrDefault(Function(c) Champ(c, "id_categorie") = id And Champ(c, "etat") = "1" And Champ(c, "source") = "0")
        Return If(commentaire Is Nothing, "", Champ(commentaire, "description"))
    End Function

    Private Function Vue_Client(client As JObject) As JObject
        Dim vue As JObject = client.DeepClone()
        Dim id As String = Champ(client, "id")
        Dim mois As String = Date.Now.ToString("MM-yyyy")
        vue("cadeau") = Cadeaux.Where(Function(c) Champ(c, "id_client") = id And Champ(c, "Date_Utilisation") = mois).Count()
        vue("commentaire") = Dernier_Commentaire(id)
        Return vue
    End Function

    Private Function Vue_Bon(bon As JObject) As JObject
        Dim vue As JObject = bon.DeepClone()
        vue("commentaire") = Dernier_Commentaire(Champ(bon, "id"))
        Return vue
    End Function

    ''' <summary>
    ''' Every row when the request has no such field, else the rows whose column equals it.
    ''' </summary>
    Private Function Lignes(table As List(Of JObject), p As JObject, champ_requete As String, colonne As String) As IEnumerable(Of JObject)
        If p(champ_requete) Is Nothing Then Return table
        Return table.Where(Function(l) Champ(l, colonne) = Champ(p, champ_requete))
    End Function

    Private Function Site(ip As String) As JObject
        Return New JObject(New JProperty("ip", ip), New JProperty("actif", 0), New JProperty("nom_site", ""))
    End Function

    Private Sub Journal(categorie As String, description As String, ip As String)
        Logs.Insert(0, New JObject(New JProperty("date_creation", Maintenant()), New JProperty("categorie", categorie),
                                   New JProperty("description", description), New JProperty("ip", ip)))
    End Sub

    Private Shared Function Liste(nom As String, lignes As IEnumerable(Of JObject)) As JObject
        Dim tableau As New JArray(lignes.Select(Function(l) l.DeepClone()))
        Return New JObject(New JProperty("RESULTAT", New JObject(New JProperty("nb", tableau.Count))), New JProperty(nom, tableau))
    End Function

    Private Shared Function Resultat(nb As Integer) As JObject
        Return New JObject(New JProperty("RESULTAT", New JObject(New JProperty("nb", nb))))
    End Function

    Private Shared Function Champ(o As JObject, nom As String) As String
        Return If(o(nom) Is Nothing, "", o(nom).ToString())
    End Function

    Private Shared Function Maintenant() As String
        Return Date.Now.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture)
    End Function

End Class

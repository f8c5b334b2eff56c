' Shared helpers: an error dialog used by the catch blocks, date text slicing, placeholder
' decoding, and a JSON POST that returns the parsed reply. The date helpers cut by character
' position, so they rely on text laid out as day, month, year, then time.
Imports System.Windows.Forms
Imports System.Text
Imports System.IO
Imports System.IO.Compression
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net

Module Fct_Outils

    ''' <summary>
    ''' Shows the exception message together with the failing method's declaring type and name.
    ''' </summary>
    Public Sub DEBUG_EXTRACT(ByRef method As System.Reflection.MethodBase, ex As Exception)
        MsgBox("L'application a rencontré une erreur inattendue." & vbNewLine & vbNewLine & "Erreur Système : " & ex.Message & vbNewLine & vbNewLine & "Fonction :" & method.DeclaringType.Name & " / " & method.Name, vbCritical)
    End Sub

    Public Function Conv_Date_To_Sql(d As Date) As String
        Dim tmp As String = d.ToString
        ' Characters 7-10, 4-5 and 1-2 are taken as year, month and day, and 12-19 as the time.
        ' The result is correct only when the current culture prints dates in that layout.
        Return Mid(tmp, 7, 4) & "-" & Mid(tmp, 4, 2) & "-" & Mid(tmp, 1, 2) & " " & Mid(tmp, 12, 8)
    End Function

    Public Function HTTP_Requete_JSON(url As String, dbdictionary As Dictionary(Of String, Object))
        Try
            ' The dictionary is sent as a UTF-8 JSON body. The reply must parse as a JSON object,
            ' and any failure shows the dialog and returns Nothing.
            Dim dboJSON As Object = Newtonsoft.Json.JsonConvert.SerializeObject(dbdictionary)

            Dim httpWebRequest = CType(WebRequest.Create(New Uri(url)), HttpWebRequest)
            httpWebRequest.ContentType = "application/json"
            httpWebRequest.Method = "post"

            ' S'il sagit de mon PC : Connexion via PROXY
            If My.Computer.Name = "PC-DEV-01" Then
                Dim proxyObject As New WebProxy("proxy.example", 3128)
                ' The proxy account comes from the settings of this machine's ObvaRel.exe.config.
                proxyObject.Credentials = New NetworkCredential(My.Settings.proxyUtilisateur, My.Settings.proxyMotDePasse)
                httpWebRequest.Proxy = proxyObject
            End If
            '------------------------


            Using streamWriter = New StreamWriter(httpWebRequest.GetRequestStream(), New UTF8Encoding())

                streamWriter.Write(dboJSON)

            End Using
            Dim httpResponse = CType(httpWebRequest.GetResponse(), HttpWebResponse)
            Dim result As String

            Using streamReader = New StreamReader(httpResponse.GetResponseStream())

                result = streamReader.ReadToEnd()

            End Using

            Dim jsonRésultat As JObject = JsonConvert.DeserializeObject(result)

            Debug.Print("Envoyer_JSON >> " & url & " " & dboJSON)
            Return jsonRésultat

        Catch ex As Exception : Call Fct_Outils.DEBUG_EXTRACT(System.Reflection.MethodBase.GetCurrentMethod, ex)
        End Try
        Return Nothing
    End Function

    Public Function Date_FormatCourt(d As String) As String
        Dim tmp As Date
        ' TryParse only checks that the text is a date. The result is sliced from the original
        ' text, not from the parsed value.
        If Date.TryParse(d, tmp) = False Then
            Return Trim(d)
        End If
        Return Mid(d, 7, 4) & "/" & Mid(d, 4, 2) & "/" & Mid(d, 1, 2)
    End Function

    Public Function Format_Codage(texte As String) As String
        If texte Is Nothing Then
            Return ""
        End If
        ' Decodes the !ESP! and !SAUT! markers into a space and a line break.
        texte = Replace(texte, "!ESP!", " ")
        texte = Replace(texte, "!SAUT!", vbNewLine)
        Return texte
    End Function

End Module

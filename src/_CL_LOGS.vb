''' <summary>
''' Appends a timestamped line to BS.log in the working directory, but only while the shared _DEBUG
''' flag is True. A write failure is shown in a message box.
''' </summary>
Public Class _CL_LOGS
    Public Shared _DEBUG As Boolean = False

    Public Shared Sub ADD_LOG(txt As String)

        If _DEBUG = True Then

            Try

                Dim mywriter As New System.IO.StreamWriter("BS.log", True)
                mywriter.WriteLine(Date.Now() & "    " & txt)
                mywriter.Close()

            Catch ex As Exception

                MsgBox("LOG Erreur : " & ex.Message)

            End Try
        End If

    End Sub
End Class

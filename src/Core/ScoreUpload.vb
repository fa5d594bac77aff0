Imports System.Net

Namespace Core
    ' Sends the final score to the game's site (My.Settings.SiteAddress).
    Public Module ScoreUpload
        ' Tells the player what the site answered, or that it could not be reached.
        ' @param score The score as text.
        Public Sub DoScoreUpload(ByVal score As String)
            Dim answer As String
            Try
                Using client As New WebClient
                    answer = client.UploadString(My.Settings.SiteAddress & "/score", score)
                End Using
            Catch ex As WebException
                MsgBox("The score could not be uploaded: " & My.Settings.SiteAddress & " could not be reached.", MsgBoxStyle.Exclamation, "Score not uploaded")
                Return
            End Try
            MsgBox(answer, MsgBoxStyle.Information, "Score uploaded")
        End Sub
    End Module
End Namespace

Imports System.Net

Namespace Core
    ' Asks the game's site (My.Settings.SiteAddress) for the latest version.
    Public Module VersionCheck
        ' The answer of the first check that reached the site, kept for later openings of the help.
        Public CheckedOnce As String

        ' @return The latest version's text, or Nothing when the site can't be reached.
        Public Function CheckForNewVersion() As String
            Try
                Using client As New WebClient
                    Return client.DownloadString(My.Settings.SiteAddress & "/version.txt").Trim()
                End Using
            Catch ex As WebException
                Return Nothing
            End Try
        End Function
    End Module
End Namespace

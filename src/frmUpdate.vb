Imports System.IO
''' <summary>
''' File > Check for Updates. Shows the running version and compares it with the version string
''' offered at the update location. The location is the first line of Update.txt in the program
''' folder: a URL (http://, file://) or a path, a relative path being taken from the program folder.
''' </summary>
Public Class frmUpdate

    Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sLocation As String
        Dim sVersion As String
        Dim vOffered As Version

        lblVersion.Text = "Your version: " & My.Application.Info.Version.ToString()
        Try
            sLocation = File.ReadAllLines(m_Path & "\Update.txt")(0).Trim()
            lblLocation.Text = "Update location: " & sLocation
            If InStr(sLocation, "://") > 0 Then
                Dim client As New System.Net.WebClient
                sVersion = client.DownloadString(sLocation)
            Else
                sVersion = File.ReadAllText(Path.Combine(m_Path, sLocation))
            End If

            vOffered = New Version(sVersion.Trim())
            If vOffered > My.Application.Info.Version Then
                lblResult.Text = "A newer version " & vOffered.ToString() & " is available."
            Else
                lblResult.Text = "Your program is up to date."
            End If
        Catch ex As Exception
            lblResult.Text = "Could not check for updates: " & ex.Message
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' This is the main window. It shows the saved servers, computer name and logo colour, and
''' opens the settings dialog, which mirrors what it saves here.
''' </summary>
Public Class IrrMainForm

    ' IrrSettings sets StrState to "Shutdown" when it is cancelled with no server saved.
    Public StrState As String
    Public IntItemCount As Integer

    Private Sub IrrMainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblServer.Text = My.Settings.ServerName
        lblServerDB.Text = My.Settings.ServerNameDB
        lblComputer.Text = My.Settings.ComputerName
        IntItemCount = My.Settings.ItemAmount
        PicLogo.BackColor = My.Settings.ImageCol
        If My.Settings.ServerName = "NotSet" Or My.Settings.ServerNameDB = "NotSet" Then
            ShowSettings()
        End If
    End Sub

    Private Sub ButSettings_Click(sender As Object, e As EventArgs) Handles ButSettings.Click
        ShowSettings()
    End Sub

    Private Sub ShowSettings()
        Dim oSettings As New IrrSettings
        oSettings.ShowDialog()
        If StrState = "Shutdown" Then
            Me.Close()
        End If
    End Sub
End Class

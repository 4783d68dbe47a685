Public Class frmAbout
    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Priorità As String
        Priorità = GetSetting("ZallaFenLiveUpdate", "DI2026", "Priorità", "")
        ' When the setting is absent or stored empty, the level shown is 10.
        If Priorità = "" Then
            Priorità = "10"
        End If
        Version.Text = "Versione: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        Version.Text = Version.Text & " - Livello: " & Priorità
        Copyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ApriLink("https://www.zallafen.example")
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ApriLink("mailto:info@zallafen.example")
    End Sub
End Class

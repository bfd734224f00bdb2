''' <summary>
''' About window: shows the software name and the company name that Form1 hands in.
''' </summary>
Public Class frmAbout

    Public strCompanyName As String
    Public strSoftwareName As String

    ' Show the names Form1 set
    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Text = strSoftwareName
        lblSoftwareName.Text = strSoftwareName
        lblCompanyName.Text = strCompanyName

    End Sub

    ' Close this window
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Close()

    End Sub

End Class

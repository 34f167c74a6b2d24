''' <summary>
''' Shows the application's title and version, on the line below, when the window loads.
''' </summary>
Public Class About
    Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblTitle.Text = My.Application.Info.Title & vbCrLf & "版本 " & My.Application.Info.Version.ToString
    End Sub
End Class

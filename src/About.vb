Public Class About

    Private Sub About_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Shows the licence type that DisplayLicense reads from licenseType.
        DisplayLicense(Me)
    End Sub

End Class

''' <summary>
''' Form whose embedded browser opens the admin site as the form loads.
''' </summary>
Public Class adminconsole

    Private Sub adminconsole_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        WebBrowser1.Navigate("http://admin.dranezo.example")
    End Sub
End Class

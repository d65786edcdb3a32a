''' <summary>
''' Displays dat\tmp.htm from the executable's folder in WebBrowser1 and zooms each loaded
''' document's body to 75 percent.
''' </summary>
Public Class PreView

    Private Sub PreView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WebBrowser1.Url = New Uri(IO.Path.GetDirectoryName(Application.ExecutablePath) + "\dat\tmp.htm")
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        WebBrowser1.Document.Body.Style = "Zoom:75%"
    End Sub

End Class

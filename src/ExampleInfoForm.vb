Imports System.IO

Public Class ExampleInfoForm

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim folder As String = IO.Path.GetDirectoryName(Application.ExecutablePath), fileName As String
        fileName = Path.Combine(folder, "ExampleInfo.htm")
        ' ExampleInfo.htm must sit beside the executable. If it is missing, ReadAllText throws and
        ' the constructor fails.
        Dim htmlText As String = File.ReadAllText(fileName)
        WebBrowser1.DocumentText = htmlText
    End Sub

End Class

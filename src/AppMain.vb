Imports System.IO
Imports MicroFour.StrataFrame.Data

''' <summary>
''' The program's start: points the data layer at the database beside the executable and runs the
''' main window.
''' </summary>
Public Module AppMain

    Public Sub Main()
        SetUpDatabase(Path.Combine(Application.StartupPath, "BaseFormExample.db"))
        ' Mono ends the program on an error in an event handler; show it as .NET does instead.
        AddHandler Application.ThreadException, Sub(sender, e) If New ThreadExceptionDialog(e.Exception).ShowDialog() = DialogResult.Abort Then Application.Exit()
        Application.Run(New MainForm())
    End Sub

    ''' <summary>
    ''' Points the data layer at the SQLite database file and creates its tables, from Database.sql
    ''' beside the executable, where they are missing.
    ''' </summary>
    Public Sub SetUpDatabase(ByVal fileName As String)
        DataLayer.ConnectionString = "Data Source=" & fileName
        DataLayer.ExecuteScalar(File.ReadAllText(Path.Combine(Application.StartupPath, "Database.sql")))
    End Sub

End Module

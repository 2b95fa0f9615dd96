' Stand-in for the framework's list population settings: what a list control fills itself from.
Namespace MicroFour.StrataFrame.UI

    Public Enum ListPopulationType
        BusinessObject
    End Enum

    Public Class ListPopulationSettings

        ''' <summary>The full name of the business object that is created to fill the list.</summary>
        Public Property BusinessObjectType As String
        Public ReadOnly Property DisplayFieldNames As New List(Of String)
        Public Property DropDownFormatString As String
        ''' <summary>Formats the DisplayFieldNames' values into an item's text.</summary>
        Public Property FormatString As String
        ''' <summary>"Method;Type1;Type2...": the fill method and the types of its arguments.</summary>
        Public Property MethodToExecute As String
        Public Property ValueMember As String

    End Class

    Public Class ListPopulatingParameter
        Public Property Value As Object
    End Class

    Public Class ListPopulatingEventArgs
        Inherits EventArgs

        Public Sub New(ByVal count As Integer)
            Parameters = Enumerable.Range(0, count).Select(Function(index) New ListPopulatingParameter()).ToArray()
        End Sub

        ''' <summary>One for each MethodToExecute argument, for the handler to give its value.</summary>
        Public ReadOnly Property Parameters As ListPopulatingParameter()

    End Class

End Namespace

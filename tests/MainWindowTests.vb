''' <summary>
''' Checks the main window as it opens, together with its Windows menu commands and its Exit
''' command. It acts through PerformClick and reads the results back from menu and toolbar texts,
''' child window positions and the lists of open forms. Each test starts from the main window it
''' inherits, whose only child at the start is the information window.
''' </summary>
Public Class MainWindowTests
    Inherits ProgramTest

    ''' <summary>
    ''' Separators are left out; text boxes and combo boxes with no text come out as empty strings,
    ''' which is what the blanks in the toolbar list stand for.
    ''' </summary>
    Private Shared Function Texts(ByVal items As ToolStripItemCollection) As String()
        Return items.Cast(Of ToolStripItem)().Where(Function(item) Not TypeOf item Is ToolStripSeparator).Select(Function(item) item.Text).ToArray()
    End Function

    <Fact>
    Public Sub MainWindowOpensWithMenusToolbarAndInformation()
        Assert.Equal("Base Form Example Project", Main.Text)
        Assert.Equal({"Exit"}, Texts(Main.ToolStripMenuItem1.DropDownItems))
        Assert.Equal({"Arrange Icons", "Cascade Windows", "Tile Vertically", "Tile Horizontally", "Close All", "&1 Base Form Example Information"},
                     Texts(Main.WindowsToolStripMenuItem.DropDownItems))
        Assert.Equal({"Add Customer", "Enter Customer ID:", "", "View", "Select Last Name Start:", "", "View", "And Nav to:", ""}, Texts(Main.ThemedToolStrip1.Items))
        Assert.True(Main.tstbCustomerID.Width > 0 AndAlso Main.tstbNavID.Width > 0)
        ' Twenty-six characters from A on: the letters A to Z, held as Char items.
        Assert.Equal(Enumerable.Range(AscW("A"), 26).Select(Function(code) ChrW(code)), Main.tscbLastNameLeter.Items.Cast(Of Char)())

        Dim info As ExampleInfoForm = Assert.IsType(Of ExampleInfoForm)(Assert.Single(Main.MdiChildren))
        Assert.Equal("Base Form Example Information", info.Text)
        Assert.StartsWith("Base Form Example" & vbCrLf & "This example shows how to build a base form.", info.WebBrowser1.Text)
        Assert.DoesNotContain("<", info.WebBrowser1.Text)
    End Sub

    <Fact>
    Public Sub WindowsMenuArrangesListsAndClosesTheChildWindows()
        Dim second As New ExampleInfoForm() With {.MdiParent = Main}
        second.Show()
        ' The information window opened with the main window comes first among the children.
        Dim first As Form = Main.MdiChildren(0)

        Main.tsmiTileVertically.PerformClick()
        Assert.Equal(first.Top, second.Top)
        Assert.NotEqual(first.Left, second.Left)
        Main.tsmiTileHorizontally.PerformClick()
        Assert.Equal(first.Left, second.Left)
        Assert.NotEqual(first.Top, second.Top)
        Main.tsmiCascade.PerformClick()
        Assert.True(first.Left <> second.Left AndAlso first.Top <> second.Top)

        ' Each information window gets its own entry in the Windows menu's window list.
        Assert.Equal(2, Texts(Main.WindowsToolStripMenuItem.DropDownItems).Count(Function(text) text.EndsWith("Base Form Example Information")))

        Main.tsmiCloseAll.PerformClick()
        Assert.Empty(Main.MdiChildren)
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Main.tsmiExit.PerformClick()
        Assert.Empty(Application.OpenForms)
    End Sub

End Class

' Stand-ins for the framework's Windows Forms controls: the plain controls with the properties that
' the designer sets, and the behaviour that the program's forms rest on.
Imports System.Drawing.Drawing2D
Imports System.Net
Imports System.Text.RegularExpressions
Imports MicroFour.StrataFrame.Business

Namespace MicroFour.StrataFrame.UI.Windows.Forms

    Public Class StandardForm
        Inherits Form

        Public Property PrimaryBusinessObject As BusinessLayer

        ' Mono doesn't redraw the title bar of a sizable MDI child when its text changes; a frame
        ' paint message (WM_NCPAINT, whole frame) makes it.
        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If IsMdiChild AndAlso IsHandleCreated Then
                Dim paintFrame As Message = Message.Create(Handle, &H85, New IntPtr(1), IntPtr.Zero)
                WndProc(paintFrame)
            End If
        End Sub

    End Class

    Public Class ThemedToolStrip
        Inherits ToolStrip

        Public Sub New()
            MyBase.New()
        End Sub

        ' Mono lays a ToolStripTextBox out at the width of its text, none while empty; holding each
        ' box to the width that the designer gave it keeps the boxes on the toolbar.
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            For Each box As ToolStripTextBox In Items.OfType(Of ToolStripTextBox)()
                If box.TextBox.MinimumSize.IsEmpty Then box.TextBox.MinimumSize = New Size(box.TextBox.Width, 0)
            Next
            MyBase.OnLayout(e)
        End Sub

    End Class

    Public Class ThemedMenuStrip
        Inherits MenuStrip
    End Class

    Public Class Label
        Inherits System.Windows.Forms.Label
        Public Property IgnoreManageReadOnlyState As Boolean
        Public Property ParentContainer As ContainerControl
    End Class

    Public Class Button
        Inherits System.Windows.Forms.Button
        Public Property ParentContainer As ContainerControl
    End Class

    ''' <summary>A docked header that draws its Title and DetailText.</summary>
    Public Class GradientFormHeader
        Inherits Control

        Public Property DetailText As String
        Public Property Title As String
        Public Property TitleShadowColor As Color
        Public Property ParentContainer As ContainerControl
        Public Property PropertyToLocalize As String

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
            ResizeRedraw = True
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If Width = 0 OrElse Height = 0 Then Return
            Using back As New LinearGradientBrush(ClientRectangle, Color.White, Color.LightSteelBlue, LinearGradientMode.Horizontal),
                  titleFont As New Font(Font.FontFamily, 12, FontStyle.Bold), shadow As New SolidBrush(TitleShadowColor)
                e.Graphics.FillRectangle(back, ClientRectangle)
                e.Graphics.DrawString(Title, titleFont, shadow, 9, 7)
                e.Graphics.DrawString(Title, titleFont, Brushes.Black, 8, 6)
                e.Graphics.DrawString(DetailText, Font, Brushes.Black, New RectangleF(12, 30, Width - 16, Height - 30))
            End Using
        End Sub

    End Class

    ''' <summary>
    ''' Shows the BindingField of its business object's current row, refreshed when the object
    ''' navigates or saves. When BindingEditable, typing writes into the row at once.
    ''' </summary>
    Public Class Textbox
        Inherits System.Windows.Forms.TextBox

        Private WithEvents _businessObject As BusinessLayer
        Private _refreshing As Boolean

        Public Property BindingEditable As Boolean
        Public Property BindingField As String
        Public Property BusinessObjectEvaluated As Boolean
        Public Property IgnoreManageReadOnlyState As Boolean

        Public Property BusinessObject As BusinessLayer
            Get
                Return _businessObject
            End Get
            Set(ByVal value As BusinessLayer)
                _businessObject = value
                RefreshText()
            End Set
        End Property

        Private Sub RefreshText() Handles _businessObject.Navigated, _businessObject.AfterSave
            _refreshing = True
            Text = If(_businessObject Is Nothing OrElse _businessObject.CurrentRow Is Nothing, String.Empty, _businessObject(BindingField).ToString())
            _refreshing = False
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If _refreshing OrElse Not BindingEditable OrElse _businessObject Is Nothing OrElse _businessObject.CurrentRow Is Nothing Then Return
            Try
                _businessObject(BindingField) = Text
            Catch ex As ArgumentException
                ' Text that the field's type can't hold (yet) leaves the field as it was.
            End Try
        End Sub

    End Class

    ''' <summary>
    ''' Fills its list each time its business object's current row changes: one item for each row of the
    ''' business object that PopulationDataSourceSettings names, filled by its MethodToExecute.
    ''' </summary>
    Public Class ComboBox
        Inherits System.Windows.Forms.ComboBox

        Private WithEvents _businessObject As BusinessLayer

        Public Event ListPopulating(ByVal e As UI.ListPopulatingEventArgs)

        Public Property BusinessObjectEvaluated As Boolean
        Public Property ParentContainer As ContainerControl
        Public Property PopulationDataSourceSettings As UI.ListPopulationSettings
        Public Property PopulationType As UI.ListPopulationType

        Public Property BusinessObject As BusinessLayer
            Get
                Return _businessObject
            End Get
            Set(ByVal value As BusinessLayer)
                _businessObject = value
            End Set
        End Property

        Private Sub PopulateList() Handles _businessObject.Navigated
            Dim settings As UI.ListPopulationSettings = PopulationDataSourceSettings
            Dim list As New DataTable()
            list.Columns.Add("Text", GetType(String))
            list.Columns.Add("Value", GetType(Object))
            If _businessObject.CurrentRow IsNot Nothing Then
                Dim parts() As String = settings.MethodToExecute.Split(";"c)
                Dim types() As Type = parts.Skip(1).Select(Function(name) Type.GetType(name, True)).ToArray()
                Dim e As New UI.ListPopulatingEventArgs(types.Length)
                RaiseEvent ListPopulating(e)
                Dim sourceType As Type = AppDomain.CurrentDomain.GetAssemblies().Select(Function(assembly) assembly.GetType(settings.BusinessObjectType)).First(Function(found) found IsNot Nothing)
                Using source As BusinessLayer = CType(Activator.CreateInstance(sourceType), BusinessLayer)
                    sourceType.GetMethod(parts(0), types).Invoke(source, e.Parameters.Select(Function(parameter, index) Convert.ChangeType(parameter.Value, types(index))).ToArray())
                    For Each row As DataRow In source.CurrentDataTable.Rows
                        list.Rows.Add(String.Format(settings.FormatString, settings.DisplayFieldNames.Select(Function(field) row(field)).ToArray()), row(settings.ValueMember))
                    Next
                End Using
            End If
            DisplayMember = "Text"
            ValueMember = "Value"
            DataSource = list
            SelectedIndex = -1
        End Sub

    End Class

    ''' <summary>The New, Save, Previous and Next buttons for its form's primary business object.</summary>
    Public Class MaintenanceFormToolStrip
        Inherits ToolStrip

        Public Property ParentContainer As StandardForm
        Public Property UseAlternateThemeColors As Boolean

        Public Sub New()
            MyBase.New()
            Items.Add("New", Nothing, Sub() ParentContainer.PrimaryBusinessObject.Add())
            Items.Add("Save", Nothing, Sub() ParentContainer.PrimaryBusinessObject.Save())
            Items.Add("Previous", Nothing, Sub() ParentContainer.PrimaryBusinessObject.MovePrevious())
            Items.Add("Next", Nothing, Sub() ParentContainer.PrimaryBusinessObject.MoveNext())
        End Sub

    End Class

    ''' <summary>
    ''' A browser is not rebuilt here: this plain read-only box shows the text of the DocumentText it
    ''' is given, tags left out.
    ''' </summary>
    Public Class WebBrowser
        Inherits System.Windows.Forms.TextBox

        Private _documentText As String

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            TabStop = False
            BackColor = SystemColors.Window
            ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        End Sub

        Public Property DocumentText As String
            Get
                Return _documentText
            End Get
            Set(ByVal value As String)
                _documentText = value
                Dim lines() As String = WebUtility.HtmlDecode(Regex.Replace(value, "<[^>]*>", String.Empty)).Split(ControlChars.Lf)
                Text = String.Join(ControlChars.CrLf, lines.Select(Function(line) line.Trim()).Where(Function(line) line.Length > 0))
            End Set
        End Property

    End Class

End Namespace

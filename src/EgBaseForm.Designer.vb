<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EgBaseForm

    Inherits MicroFour.StrataFrame.UI.Windows.Forms.StandardForm

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not _businessObject Is Nothing Then
                RemoveHandler _businessObject.AfterSave, AddressOf BusinessObject_AfterSave
                RemoveHandler _businessObject.Navigated, AddressOf BusinessObject_Navigated
            End If
        End If
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        '
        'EgBaseForm
        '
        components = New System.ComponentModel.Container
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Text = "BaseForm"

    End Sub

#End Region

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerOrdersForm
    Inherits EgBaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.OrdersBO1 = New OrdersBO(Me.components)
        Me.Label1 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.lblCustomerName = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Label2 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Textbox1 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.Textbox2 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.Label3 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Textbox3 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.Label4 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.MaintenanceFormToolStrip1 = New MicroFour.StrataFrame.UI.Windows.Forms.MaintenanceFormToolStrip
        Me.SuspendLayout()
        '
        'OrdersBO1
        '
        Me.OrdersBO1.ParentContainer = Me
        Me.OrdersBO1.RetrieveConcurrencyRowHandler = Nothing
        Me.OrdersBO1.SynchronizingObject = Me
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.IgnoreManageReadOnlyState = True
        Me.Label1.Location = New System.Drawing.Point(13, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.ParentContainer = Me
        Me.Label1.Size = New System.Drawing.Size(105, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Customer:"
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCustomerName.AutoEllipsis = True
        Me.lblCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblCustomerName.IgnoreManageReadOnlyState = True
        Me.lblCustomerName.Location = New System.Drawing.Point(124, 31)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.ParentContainer = Me
        Me.lblCustomerName.Size = New System.Drawing.Size(290, 20)
        Me.lblCustomerName.TabIndex = 1
        Me.lblCustomerName.Text = "Label2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.IgnoreManageReadOnlyState = True
        Me.Label2.Location = New System.Drawing.Point(17, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.ParentContainer = Me
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Order ID:"
        '
        'Textbox1
        '
        Me.Textbox1.BindingEditable = True
        Me.Textbox1.BindingField = "or_pk"
        Me.Textbox1.BusinessObject = Me.OrdersBO1
        Me.Textbox1.BusinessObjectEvaluated = True
        Me.Textbox1.Enabled = False
        Me.Textbox1.IgnoreManageReadOnlyState = True
        Me.Textbox1.Location = New System.Drawing.Point(73, 78)
        Me.Textbox1.Name = "Textbox1"
        Me.Textbox1.Size = New System.Drawing.Size(100, 20)
        Me.Textbox1.TabIndex = 3
        '
        'Textbox2
        '
        Me.Textbox2.BindingEditable = True
        Me.Textbox2.BindingField = "or_ponumber"
        Me.Textbox2.BusinessObject = Me.OrdersBO1
        Me.Textbox2.BusinessObjectEvaluated = True
        Me.Textbox2.Location = New System.Drawing.Point(73, 104)
        Me.Textbox2.Name = "Textbox2"
        Me.Textbox2.Size = New System.Drawing.Size(341, 20)
        Me.Textbox2.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.IgnoreManageReadOnlyState = True
        Me.Label3.Location = New System.Drawing.Point(17, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.ParentContainer = Me
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "PO:"
        '
        'Textbox3
        '
        Me.Textbox3.BindingEditable = True
        Me.Textbox3.BindingField = "or_Created"
        Me.Textbox3.BusinessObject = Me.OrdersBO1
        Me.Textbox3.BusinessObjectEvaluated = True
        Me.Textbox3.Location = New System.Drawing.Point(73, 130)
        Me.Textbox3.Name = "Textbox3"
        Me.Textbox3.Size = New System.Drawing.Size(341, 20)
        Me.Textbox3.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.IgnoreManageReadOnlyState = True
        Me.Label4.Location = New System.Drawing.Point(17, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.ParentContainer = Me
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Date:"
        '
        'MaintenanceFormToolStrip1
        '
        Me.MaintenanceFormToolStrip1.AllowMerge = False
        Me.MaintenanceFormToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MaintenanceFormToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MaintenanceFormToolStrip1.Name = "MaintenanceFormToolStrip1"
        Me.MaintenanceFormToolStrip1.ParentContainer = Me
        Me.MaintenanceFormToolStrip1.Size = New System.Drawing.Size(426, 25)
        Me.MaintenanceFormToolStrip1.TabIndex = 8
        Me.MaintenanceFormToolStrip1.Text = "MaintenanceFormToolStrip1"
        Me.MaintenanceFormToolStrip1.UseAlternateThemeColors = True
        '
        'CustomerOrdersForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BusinessObject = Me.OrdersBO1
        Me.ClientSize = New System.Drawing.Size(426, 180)
        Me.Controls.Add(Me.MaintenanceFormToolStrip1)
        Me.Controls.Add(Me.Textbox3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Textbox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Textbox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblCustomerName)
        Me.Controls.Add(Me.Label1)
        Me.ItemNameProperty = "or_ponumber"
        Me.Name = "CustomerOrdersForm"
        Me.NewItemName = "[New Order]"
        Me.NoItemCaption = "[No Order Found]"
        Me.PrimaryBusinessObject = Me.OrdersBO1
        Me.Text = "Customer Orders"
        Me.TitleTemplate = "PO# {0} - Orders"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OrdersBO1 As OrdersBO
    Friend WithEvents MaintenanceFormToolStrip1 As MicroFour.StrataFrame.UI.Windows.Forms.MaintenanceFormToolStrip
    Friend WithEvents Textbox3 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label4 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Textbox2 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label3 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Textbox1 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label2 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents lblCustomerName As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label1 As MicroFour.StrataFrame.UI.Windows.Forms.Label
End Class

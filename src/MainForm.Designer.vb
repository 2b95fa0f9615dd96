Imports System.Windows.Forms
Imports MicroFour.StrataFrame.UI.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits Global.MicroFour.StrataFrame.UI.Windows.Forms.StandardForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ThemedToolStrip1 = New ThemedToolStrip
        Me.tsbAddCustomer = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.tstbCustomerID = New System.Windows.Forms.ToolStripTextBox
        Me.tsbViewCustomerByID = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.tscbLastNameLeter = New System.Windows.Forms.ToolStripComboBox
        Me.tsbViewCustomerByLetter = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.tstbNavID = New System.Windows.Forms.ToolStripTextBox
        Me.ThemedMenuStrip1 = New ThemedMenuStrip
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiExit = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiArrangeIcons = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiCascade = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTileVertically = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTileHorizontally = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiCloseAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ThemedToolStrip1.SuspendLayout()
        Me.ThemedMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ThemedToolStrip1
        '
        Me.ThemedToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAddCustomer, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.tstbCustomerID, Me.tsbViewCustomerByID, Me.ToolStripSeparator2, Me.ToolStripLabel2, Me.tscbLastNameLeter, Me.tsbViewCustomerByLetter, Me.ToolStripLabel3, Me.tstbNavID})
        Me.ThemedToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ThemedToolStrip1.Name = "ThemedToolStrip1"
        Me.ThemedToolStrip1.Size = New System.Drawing.Size(794, 25)
        Me.ThemedToolStrip1.TabIndex = 1
        Me.ThemedToolStrip1.Text = "ThemedToolStrip1"
        '
        'tsbAddCustomer
        '
        Me.tsbAddCustomer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbAddCustomer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tsbAddCustomer.Image = CType(resources.GetObject("tsbAddCustomer.Image"), System.Drawing.Image)
        Me.tsbAddCustomer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddCustomer.Name = "tsbAddCustomer"
        Me.tsbAddCustomer.Size = New System.Drawing.Size(91, 22)
        Me.tsbAddCustomer.Text = "Add Customer"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripLabel1.Text = "Enter Customer ID:"
        '
        'tstbCustomerID
        '
        Me.tstbCustomerID.Name = "tstbCustomerID"
        Me.tstbCustomerID.Size = New System.Drawing.Size(100, 25)
        '
        'tsbViewCustomerByID
        '
        Me.tsbViewCustomerByID.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbViewCustomerByID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tsbViewCustomerByID.Image = CType(resources.GetObject("tsbViewCustomerByID.Image"), System.Drawing.Image)
        Me.tsbViewCustomerByID.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbViewCustomerByID.Name = "tsbViewCustomerByID"
        Me.tsbViewCustomerByID.Size = New System.Drawing.Size(37, 22)
        Me.tsbViewCustomerByID.Text = "View"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(120, 22)
        Me.ToolStripLabel2.Text = "Select Last Name Start:"
        '
        'tscbLastNameLeter
        '
        Me.tscbLastNameLeter.Name = "tscbLastNameLeter"
        Me.tscbLastNameLeter.Size = New System.Drawing.Size(75, 25)
        '
        'tsbViewCustomerByLetter
        '
        Me.tsbViewCustomerByLetter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbViewCustomerByLetter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tsbViewCustomerByLetter.Image = CType(resources.GetObject("tsbViewCustomerByLetter.Image"), System.Drawing.Image)
        Me.tsbViewCustomerByLetter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbViewCustomerByLetter.Name = "tsbViewCustomerByLetter"
        Me.tsbViewCustomerByLetter.Size = New System.Drawing.Size(37, 22)
        Me.tsbViewCustomerByLetter.Text = "View"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(65, 22)
        Me.ToolStripLabel3.Text = "And Nav to:"
        '
        'tstbNavID
        '
        Me.tstbNavID.Name = "tstbNavID"
        Me.tstbNavID.Size = New System.Drawing.Size(75, 25)
        '
        'ThemedMenuStrip1
        '
        Me.ThemedMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.WindowsToolStripMenuItem})
        Me.ThemedMenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ThemedMenuStrip1.MdiWindowListItem = Me.WindowsToolStripMenuItem
        Me.ThemedMenuStrip1.Name = "ThemedMenuStrip1"
        Me.ThemedMenuStrip1.Size = New System.Drawing.Size(794, 24)
        Me.ThemedMenuStrip1.TabIndex = 2
        Me.ThemedMenuStrip1.Text = "ThemedMenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExit})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(35, 20)
        Me.ToolStripMenuItem1.Text = "File"
        '
        'tsmiExit
        '
        Me.tsmiExit.Name = "tsmiExit"
        Me.tsmiExit.Size = New System.Drawing.Size(103, 22)
        Me.tsmiExit.Text = "Exit"
        '
        'WindowsToolStripMenuItem
        '
        Me.WindowsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiArrangeIcons, Me.tsmiCascade, Me.tsmiTileVertically, Me.tsmiTileHorizontally, Me.tsmiCloseAll, Me.ToolStripSeparator3})
        Me.WindowsToolStripMenuItem.Name = "WindowsToolStripMenuItem"
        Me.WindowsToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.WindowsToolStripMenuItem.Text = "Windows"
        '
        'tsmiArrangeIcons
        '
        Me.tsmiArrangeIcons.Name = "tsmiArrangeIcons"
        Me.tsmiArrangeIcons.Size = New System.Drawing.Size(172, 22)
        Me.tsmiArrangeIcons.Text = "Arrange Icons"
        '
        'tsmiCascade
        '
        Me.tsmiCascade.Name = "tsmiCascade"
        Me.tsmiCascade.Size = New System.Drawing.Size(172, 22)
        Me.tsmiCascade.Text = "Cascade Windows"
        '
        'tsmiTileVertically
        '
        Me.tsmiTileVertically.Name = "tsmiTileVertically"
        Me.tsmiTileVertically.Size = New System.Drawing.Size(172, 22)
        Me.tsmiTileVertically.Text = "Tile Vertically"
        '
        'tsmiTileHorizontally
        '
        Me.tsmiTileHorizontally.Name = "tsmiTileHorizontally"
        Me.tsmiTileHorizontally.Size = New System.Drawing.Size(172, 22)
        Me.tsmiTileHorizontally.Text = "Tile Horizontally"
        '
        'tsmiCloseAll
        '
        Me.tsmiCloseAll.Name = "tsmiCloseAll"
        Me.tsmiCloseAll.Size = New System.Drawing.Size(172, 22)
        Me.tsmiCloseAll.Text = "Close All"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(169, 6)
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 485)
        Me.Controls.Add(Me.ThemedToolStrip1)
        Me.Controls.Add(Me.ThemedMenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.ThemedMenuStrip1
        Me.Name = "MainForm"
        Me.ShowInTaskbar = True
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Base Form Example Project"
        Me.ThemedToolStrip1.ResumeLayout(False)
        Me.ThemedToolStrip1.PerformLayout()
        Me.ThemedMenuStrip1.ResumeLayout(False)
        Me.ThemedMenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ThemedToolStrip1 As ThemedToolStrip
    Friend WithEvents ThemedMenuStrip1 As ThemedMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiArrangeIcons As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCascade As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTileVertically As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTileHorizontally As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCloseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbAddCustomer As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tstbCustomerID As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsbViewCustomerByID As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscbLastNameLeter As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsbViewCustomerByLetter As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tstbNavID As System.Windows.Forms.ToolStripTextBox

End Class

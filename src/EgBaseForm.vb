Imports MicroFour.StrataFrame.Business
Imports System.ComponentModel
Imports MicroFour.StrataFrame.Data

''' <summary>
''' An example of how to build a base-form class.
''' </summary>
''' <remarks>
''' <para>
''' <b>How to use this example</b><br/>
''' This base form example explains and demonstrates the rationale and pattern for a suggested
''' structure which builds on the StandardForm class of the MicroFour.StrataFrame.UI.Windows.Forms
''' namespace. The basic idea is that a custom base form class is created for every manner in which
''' forms will be used in your application. The benefit of this is three-fold:
''' </para>
''' <list type="bullet">
''' <item>
''' Consistancy for the developers using the form
''' </item>
''' <item>
''' Consistant behavior in the running applicaiton
''' </item>
''' <item>
''' Easy maintainability, upgrades, and patches
''' </item>
''' </list>
''' <para>
''' A base-form shield the developers from the internals of the form, be it the behaviors in the form,
''' its data-access-layer, business-layer, or internal componentry.
''' </para>
''' <para>
''' In this example we have created a base-form that encapsulates two core concepts. We have built the
''' autoloading and caption-setting functionality into the base-form so that it "just works" without the
''' developer in a instantiated form being required to handle events, write code, or even know much about
''' how it works. The base-form handles the business object's events itself, so the developer does not
''' have to address them to add in the implicit behavior of the form.
''' </para>
''' <para>
''' <b>In this example...</b>
''' </para>
''' <list type="bullet">
''' <item>
''' The business object and Auto-Caption development-time settings carry Category and Description
''' attributes that show up in the Properties window for each property.
''' Providing this additional UI is very important for usability, "simplicity", and appropriate use of
''' this example framework.
''' </item>
''' <item>
''' TitleTemplate, NewItemName and NoItemCaption have a default setting in the IDE of an empty string,
''' so the caption is only built from the current item's name once the developer sets the template
''' and the ItemNameProperty.
''' </item>
''' <item>
''' Shared factory methods that create and configure the form for data entry, a single record,
''' loaded data, or navigation on load.
''' </item>
''' <item>
''' Base forms are built just like any other form and can contain any of the normal elements. Using a base-form
''' puts additional custom behavior into the form. Once you inherit from a base-form, you have that behavior built in, and changes
''' to the base-form apply to every form derived from the base-form, so you can change caption text, behaviors
''' and existing functionality quickly in one place when you are maintaining an easier UI.
''' </item>
''' </list>
''' </remarks>
Public Class EgBaseForm

#Region " Private Variables and Properites                     "
    ' busines object
    Private _businessObject As BusinessLayer

    ' autocaption 
    Private _itemNameProperty, _titleTemplate As String
    Private _newItemName As String
    Private _noItemCaption As String

    ' autoload
    Private _dataEntry As Boolean
    Private _idToLoad As Integer
    Private _data As DataTable

    ' autonav
    Private _navOnLoadToNewRecord As Boolean
    Private _idToNav As Integer

    ' set up the variables that will impliment the properties
    Public Sub New()
        ' The four caption strings start empty rather than Nothing, so String.IsNullOrEmpty and
        ' String.Format in the caption code always get a string until a setter changes them. With
        ' ItemNameProperty empty, the caption feature stays off.
        MyBase.New()

        ' initialize the strings to "" so that they aren't null
        _itemNameProperty = String.Empty
        _titleTemplate = String.Empty
        _newItemName = String.Empty
        _noItemCaption = String.Empty

        ' default navigation setting
        _navOnLoadToNewRecord = False
        ' Navigation is off by default. With NavOnLoadToNewRecord False and IDToNav 0,
        ' CanNavOnLoad is False whatever the business object holds.
        _idToNav = 0

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
#End Region

#Region " Designer Properties and Attributes                  "

#Region " Properites - Custom Events and Core Functionality   "
    ''' <summary>
    ''' Business object that is used throughout the form.
    ''' </summary>
    ''' <remarks>
    ''' This is used in auto-load and auto-caption through the business object's event handlers and the shared methods.
    ''' </remarks>
    <CategoryAttribute("Example: Business Object Setup"), _
    DescriptionAttribute("Set to main Business Object used by the form. This must be set to use the auto-caption feature and to use either the auto load or auto navigate features.")> _
    Public Property BusinessObject() As BusinessLayer
        Get
            Return _businessObject
        End Get
        Set(ByVal Value As BusinessLayer)
            ' Dispose detaches these two handlers only from whichever object this property holds
            ' at that time.
            _businessObject = Value
            If _businessObject IsNot Nothing Then
                AddHandler _businessObject.AfterSave, AddressOf BusinessObject_AfterSave
                AddHandler _businessObject.Navigated, AddressOf BusinessObject_Navigated
            End If
        End Set
    End Property
#End Region

#Region " AutoCaption Attributes and Properites               "
    ''' <summary>
    ''' The name of the "User-Friendly Name" property of the main business object.
    ''' </summary>
    ''' <remarks>
    ''' <para>
    ''' This is required in order to use the auto-caption function--it is the name of the property
    ''' of the main business object that will provide the current item's name. If the BusinessObject
    ''' property is supplied, and this property is supplied, the form will base its caption on the current
    ''' record. For a contact management form, the field or property may have been "Contact"--so the Title Template
    ''' might have been "{0}'s Information" depicting a form caption of "Mary's Information" for example.
    ''' </para>
    ''' <para>
    ''' The title template is covered in another property of this form.
    ''' </para>
    ''' <example>
    ''' <code lang="VB">
    ''' Partial Public Class ContactInfo
    '''     Inherits BaseFormExample.EgBaseForm
    ''' End Class
    '''	
    ''' '' Code in the InitializeComponent method--usually by modifying the properties window
    ''' '' but sometimes easier to directly edit. 
    ''' ContactInfo.ItemNameProperty = "Contact"
    ''' ContactInfo.TitleTemplate = "{0}'s Information"
    ''' ContactInfo.NewItemName = "New Contact"
    ''' </code>
    ''' </example>
    ''' </remarks>
    <CategoryAttribute("Example: Auto-Caption Setup"), _
    DescriptionAttribute("Set the name of the property/field that holds the name that will display in the form's caption.")> _
    Public Property ItemNameProperty() As String
        Get
            Return _itemNameProperty
        End Get
        Set(ByVal Value As String)
            _itemNameProperty = Value
        End Set
    End Property
    ''' <summary>
    ''' The template for a caption for an existing item.
    ''' </summary>
    ''' <remarks>
    ''' <para>
    ''' This is used by the auto-caption method in this example base-form. 
    ''' </para>
    ''' <para>
    ''' This is the formatting string that is used to combine
    ''' the caption of the form and the current item's name. It should be a constant value for
    ''' any instance of the form that is instantiated. The idea is to create a form, and then
    ''' subclass it to create a form for each specific type of object. When you are creating the
    ''' subclass specific form, you pick a template that will work for the object. If the form
    ''' was subclassed for a contact manager, the caption may read "Mary's Information" in the
    ''' case that there is a record being viewed for a contact with the name Mary. In that case
    ''' the title template would be "{0}'s Information".
    ''' </para>
    ''' </remarks>
    <CategoryAttribute("Example: Auto-Caption Setup"), _
    DescriptionAttribute("The template used to add the current item's name to the form's caption. This should include a placeholder for the item name ('{0}'). If the placeholder doesn't exist, the template will be static."), _
    DefaultValueAttribute("")> _
    Public Property TitleTemplate() As String
        Get
            Return _titleTemplate
        End Get
        Set(ByVal Value As String)
            _titleTemplate = Value
        End Set
    End Property
    ''' <summary>
    ''' The template for a caption for a new item or a blank form.
    ''' </summary>
    ''' <remarks>
    ''' This is used by the auto-caption method in this example base-form
    ''' </remarks>
    <CategoryAttribute("Example: Auto-Caption Setup"), _
    DescriptionAttribute("The name of a new item. This is used with the TitleTemplate to build the form's caption when adding new items."), _
    DefaultValueAttribute("")> _
    Public Property NewItemName() As String
        Get
            Return _newItemName
        End Get
        Set(ByVal Value As String)
            _newItemName = Value
        End Set
    End Property
    ''' <summary>
    ''' The title to be used if there is no current record--such as if the BO hasn't been queried or
    ''' if it is blank and not in the New state (DataRowState.Added).
    ''' </summary>
    ''' <remarks>
    ''' This is used by the auto-caption method in the base-form as the static caption when the
    ''' business object holds no records.
    ''' </remarks>
    <CategoryAttribute("Example: Auto-Caption Setup"), _
    DescriptionAttribute("The caption to use if there is no current record. This would be the case if there are no records loaded and the BO is not on a new record."), _
    DefaultValueAttribute("")> _
    Public Property NoItemCaption() As String
        Get
            Return _noItemCaption
        End Get
        Set(ByVal Value As String)
            _noItemCaption = Value
        End Set
    End Property
#End Region

#End Region

#Region " Backing variables Accessors                         "
    ''' <summary>
    ''' Derived forms can read these values but not change them. They change only through the public
    ''' Set methods below.
    ''' </summary>
    Protected ReadOnly Property DataEntry() As Boolean
        Get
            Return _dataEntry
        End Get
    End Property

    Protected ReadOnly Property IDToLoad() As Integer
        Get
            Return _idToLoad
        End Get
    End Property

    Protected ReadOnly Property Data() As DataTable
        Get
            Return _data
        End Get
    End Property

    Protected ReadOnly Property NavOnLoadToNewRecord() As Boolean
        Get
            Return _navOnLoadToNewRecord
        End Get
    End Property
    Protected ReadOnly Property IDToNav() As Integer
        Get
            Return _idToNav
        End Get
    End Property

#End Region


    Protected ReadOnly Property CanNavOnLoad() As Boolean
        Get
            Dim bo As Boolean = Not (BusinessObject Is Nothing)
            ' An ID of zero or below means there is no target record.
            Dim idAvail As Boolean = (IDToNav > 0)
            ' AndAlso keeps Count from being read when there is no business object. Navigating to
            ' an ID needs rows to search, so an empty object never takes that path.
            Dim bofilled As Boolean = (bo AndAlso BusinessObject.Count > 0)
            Dim canNtoId As Boolean = (bo AndAlso idAvail AndAlso bofilled)
            Dim canNew As Boolean = (bo AndAlso NavOnLoadToNewRecord)

            ' Example: IDToNav 7 on an empty business object gives False when NavOnLoadToNewRecord
            ' is False, so nothing happens on load. With NavOnLoadToNewRecord True it gives True,
            ' and AutoNav adds a new record.
            Return (canNtoId OrElse canNew)

        End Get
    End Property

    Protected ReadOnly Property CanAutoLoadBO() As Boolean
        Get
            ' Any one of the three load modes is enough. A form with none of them set, which is
            ' the default, loads nothing.
            If Not BusinessObject Is Nothing _
            AndAlso (DataEntry OrElse IDToLoad > 0 OrElse Not Data Is Nothing) Then
                Return True
            End If
            Return False
        End Get
    End Property

    Protected ReadOnly Property CanSetFormCaption() As Boolean
        Get
            ' An empty ItemNameProperty turns the whole caption feature off, even when a business
            ' object is set.
            If Not BusinessObject Is Nothing AndAlso Not String.IsNullOrEmpty(ItemNameProperty) Then
                Return True
            End If
            Return False
        End Get
    End Property

#Region " Methods that make it easy to use                    "

#Region " Create/Config Data Entry Form                       "
    ''' <summary>
    ''' These setters only store values. Loading and navigation happen in OnLoad, so the values must
    ''' be set before the form is shown.
    ''' </summary>
    Public Sub SetDataEntry(ByVal value As Boolean)
        _dataEntry = value
    End Sub
    Public Sub SetIdToLoad(ByVal value As Integer)
        _idToLoad = value
    End Sub
    Public Sub SetDataToLoad(ByVal value As DataTable)
        _data = value
    End Sub
    Public Sub SetIdToNav(ByVal value As Integer)
        _idToNav = value
    End Sub
    Public Sub SetNavOnLoadToNew(ByVal value As Boolean)
        _navOnLoadToNewRecord = value
    End Sub

    Public Shared Function CreateDataEntryForm(Of T As {EgBaseForm, New})() As T
        Dim form As New T
        ConfigDataEntryForm(form)
        Return form
    End Function
    Public Shared Sub ConfigDataEntryForm(Of T As {EgBaseForm})(ByRef form As T)
        ' Each load configuration sets all three load fields, so a form configured twice keeps
        ' only the last mode. The navigation fields are left unchanged.
        form.SetDataEntry(True)
        form.SetIdToLoad(0)
        form.SetDataToLoad(Nothing)
    End Sub
#End Region

#Region " Create/Config Single Record Form                    "
    Public Shared Function CreateSingleRecordForm(Of T As {EgBaseForm, New})(ByVal id As Integer) As T
        Dim form As New T
        ConfigSingleRecordForm(form, id)
        Return form
    End Function
    Public Shared Sub ConfigSingleRecordForm(Of T As {EgBaseForm})(ByRef form As T, ByVal id As Integer)
        form.SetIdToLoad(id)
        form.SetDataEntry(False)
        form.SetDataToLoad(Nothing)
    End Sub
#End Region

#Region " Create/Config Data Loaded Form                      "
    Public Shared Function CreateDataLoadedForm(Of T As {EgBaseForm, New})(ByVal data As DataTable) As T
        Dim form As New T
        ConfigDataLoadedForm(form, data)
        Return form
    End Function
    Public Shared Sub ConfigDataLoadedForm(Of T As {EgBaseForm})(ByVal form As T, ByVal data As DataTable)
        form.SetDataToLoad(data)
        form.SetIdToLoad(0)
        form.SetDataEntry(False)
    End Sub
#End Region

#Region " Create/Config Nav to New Form                       "
    Public Shared Function CreateNavToNewForm(Of T As {EgBaseForm, New})() As T
        Dim form As New T
        ConfigNavToNewForm(form)
        Return form
    End Function
    Public Shared Sub ConfigNavToNewForm(Of T As {EgBaseForm})(ByRef form As T)
        ' The navigation configurations set only the two navigation fields, so they combine with
        ' any load configuration.
        form.SetNavOnLoadToNew(True)
        form.SetIdToNav(0)
    End Sub
#End Region

#Region " Create/Config Nav to Record Form                    "
    Public Shared Function CreateNavToRecordForm(Of T As {EgBaseForm, New})(ByVal id As Integer) As T
        Dim form As New T
        ConfigNavToRecordForm(form, id)
        Return form
    End Function
    Public Shared Sub ConfigNavToRecordForm(Of T As {EgBaseForm})(ByRef form As T, ByVal id As Integer)
        form.SetIdToNav(id)
        form.SetNavOnLoadToNew(False)
    End Sub
#End Region

#Region " Create Combined forms                                "
    ''' <summary>
    ''' Example: a table with rows and id 7 fills from the table and then moves to key 7. An empty
    ''' table with id 7 leaves the form without a record, because navigating to an ID needs rows and
    ''' NavOnLoadToNew stays False.
    ''' </summary>
    Public Shared Function CreateAutoLoadAndNavForm(Of T As {EgBaseForm, New})(ByVal data As DataTable, ByVal id As Integer) As T
        Dim form As New T
        ConfigDataLoadedForm(form, data)
        ConfigNavToRecordForm(form, id)
        Return form
    End Function
#End Region

#End Region

#Region " Custom Events and Core Functionality                "
    ''' <summary>
    ''' Handle the event when the BO is saved to the database.
    ''' This refreshes the form caption.
    ''' </summary>
    ''' <remarks>
    ''' This is an example of how to build form caption updates directly into a base-form. 
    ''' </remarks>
    Public Sub BusinessObject_AfterSave(ByVal e As AfterSaveUndoEventArgs)
        ' only perform this action if the necessary components are present.
        If Not CanSetFormCaption Then Return

        ' this calls a method that sets the form's caption based on the item name.
        Call SetFormCaption()

    End Sub
    ''' <summary>
    ''' Handle when the business object has been navigated, which causes a change in the item name.
    ''' This refreshes the form caption.
    ''' </summary>
    ''' <remarks>
    ''' This is an example of how to build form caption updates directly into a base-form. 
    ''' </remarks>
    Public Sub BusinessObject_Navigated(ByVal e As NavigatedEventArgs)
        ' only perform this action if the necessary components are present.
        If Not CanSetFormCaption Then Return

        ' this calls a method that sets the form's caption based on the item name.
        Call SetFormCaption()

    End Sub
    ''' <summary>
    ''' Overrides the on-load to perform the auto-load of the form.
    ''' </summary>
    ''' <remarks>
    ''' This is the core of the form's auto-loading and navigating functionality.
    ''' </remarks>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' In the designer, auto-load and auto-nav are skipped, so opening the form there neither
        ' fills nor adds records.
        If Me.DesignMode Then
            MyBase.OnLoad(e)
            Exit Sub
        End If

        ' determine if the form can perform an auto load.
        If CanAutoLoadBO Then
            ' Loading runs before MyBase.OnLoad so that Load event handlers in derived forms
            ' already see the filled business object.
            AutoLoadData()
        End If

        ' performs the standard on load behaviors; necessary for the other events to occur.
        MyBase.OnLoad(e)

        ' Navigation runs after MyBase.OnLoad, so it acts on the data as it stands once the Load
        ' handlers have run.
        If CanNavOnLoad Then
            ' fire the business layer's navigation methods to get to the right record on load
            AutoNav()
        End If

    End Sub
#End Region

#Region " AutoCaption Methods                                 "
    ''' <summary>
    ''' Set's the form's caption to the item name if it can.
    ''' </summary>
    ''' <remarks>
    ''' <para>
    ''' If the item name isn't available it uses the static caption settings. The static settings
    ''' for new records and blank records are set using the designer attributes, but can be 
    ''' overridden dynamically. NoItemCaption is used when there are no records and NewItemName
    ''' is put into the TitleTemplate for a new record; both default to an empty string.
    ''' </para>
    ''' <para>
    ''' It isn'r required, however, to use this code or the general functioanity provided by this method
    ''' for the form to work.
    ''' </para><para>
    ''' This method is called by the BusinessObject.Navigated and the BusinessObject.AfterSave
    ''' events-the base-class performs this automaticly; you don't need to think about it.
    ''' </para>
    ''' </remarks>
    Private Sub SetFormCaption()
        ' With TitleTemplate empty, the last two branches give an empty caption. A template
        ' without {0} gives the template text unchanged.
        If Not CanSetFormCaption Then Exit Sub

        ' Count is tested before CurrentRow, so CurrentRow is only read when at least one row
        ' exists.
        Dim sName As String

        ' check for an empty data-table
        If BusinessObject.Count = 0 Then
            Me.Text = NoItemCaption

        ElseIf Me.BusinessObject.CurrentRow.RowState = DataRowState.Added Then
            ' Example: TitleTemplate "{0}'s Information" with NewItemName "New Contact" gives "New
            ' Contact's Information".
            Me.Text = String.Format(TitleTemplate, NewItemName)

        Else
            ' ItemNameProperty names a field of the business object. If the "Contact" field holds
            ' "Mary", the same template gives "Mary's Information".
            sName = BusinessObject(ItemNameProperty)
            ' Literal braces in the template must be doubled ("{{" and "}}"), otherwise
            ' String.Format throws a FormatException.
            Me.Text = String.Format(TitleTemplate, sName)
        End If

    End Sub
#End Region

#Region " AutoLoad Methods                                    "
    ''' <summary>
    ''' Method that does the actual auto-loading of data.
    ''' </summary>
    ''' <remarks>
    ''' <para>
    ''' The "AutoNav" and "AutoLoadData" methods are called from the OnLoad method of 
    ''' this form which gets called after the InitializeComponent method, so all is ready
    ''' </para>
    ''' </remarks>
    Private Sub AutoLoadData()
        ' check the can-dos
        If CanAutoLoadBO = False Then Exit Sub

        ' Precedence is fixed: a supplied table wins over IDToLoad, and IDToLoad wins over
        ' DataEntry.
        If Not Data Is Nothing Then
            ' if a datatable is made available the BO is filled from it.
            BusinessObject.CopyDataFrom(Data, BusinessCloneDataType.ClearAndFillFromCompleteTable)
        ElseIf IDToLoad > 0 Then
            ' Only a positive ID is loaded by key. Zero or below falls through to the Add branch.
            BusinessObject.FillByPrimaryKey(IDToLoad)
        Else
            ' This branch is reached only when DataEntry is True, because CanAutoLoadBO needs one
            ' of the three modes and the branches above rule out the other two.
            BusinessObject.Add()
        End If

    End Sub

    ''' <summary>
    ''' Method that does the actual auto-navigation.
    ''' </summary>
    ''' <remarks>
    ''' <para>
    ''' Navigating to a record depends on having the BO filled to work!
    ''' If the BO is empty or no ID is given, a new record is added instead.
    ''' </para>
    ''' </remarks>
    Private Sub AutoNav()
        'check the can-dos
        If CanNavOnLoad = False Then Exit Sub

        ' check to see what we can do and do somehting!
        If (BusinessObject.Count > 0 AndAlso IDToNav > 0) Then
            ' This is reached only with rows loaded and a positive IDToNav.
            BusinessObject.NavigateToPrimaryKey(IDToNav)
        Else
            ' This is reached only when NavOnLoadToNewRecord is True, since CanNavOnLoad rules out
            ' every other way to get here. It also covers an empty business object and an ID of
            ' zero or below.
            BusinessObject.Add()
        End If
    End Sub
#End Region

End Class

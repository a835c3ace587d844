' Holds a set of OLE DB commands, data adapters, one connection and an AppointmentBook as fields
' of a component, so they can be sited, handled and disposed together. Both constructors run
' InitializeComponent and then Initialize, in that order, so Initialize sees whatever
' InitializeComponent has set up. The overload that takes a container builds the component through
' the parameterless constructor and only then registers it, so a container disposing its contents
' also reaches this component. Dispose releases the component list only on an explicit dispose and
' always defers to the base Component afterwards.
Imports System.Data.OleDb
Partial Public Class AppointmentBookDataManager
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Container is used without a check, so passing Nothing raises a NullReferenceException at
    ''' Container.Add, after the component has already been fully initialized.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New calls this class's own parameterless constructor, so both overloads share
        ' one initialization path, and InitializeComponent and Initialize finish before the
        ' component joins the container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        ' Visual Basic requires MyBase.New as the first statement, so the base Component state
        ' exists before InitializeComponent and Initialize work on this instance.
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Initialize()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True for an explicit Dispose, whether called directly or by the owning
        ' container, and False on the finalizer path, where the managed component list is left
        ' alone because those objects may already have been finalized.
        If disposing Then
            ' InitializeComponent always creates components, so the check for Nothing here is
            ' only a guard.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths and after the component list is released; when disposing, the base
        ' Component removes itself from its site's container and raises Disposed, so handlers of
        ' that event see the owned objects already gone.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Nothing in these declarations links a command to an adapter, and the numeric suffixes do not
    ''' follow the adapters' order, so match commands to adapters by where they are assigned, not by
    ''' name. WithEvents lets Handles clauses in this partial class attach to each object's events,
    ''' and Friend exposes the fields to the rest of the assembly.
    ''' </summary>
    Friend WithEvents OleDbUpdateCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daServiceCategories As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbUpdateCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand9 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand9 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daPostCodes As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbInsertCommand9 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand16 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand11 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand11 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand11 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daServices As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbInsertCommand11 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand9 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand6 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' The only field here that is not an OLE DB command, adapter or connection; being WithEvents,
    ''' its events can be handled in this class the same way as the adapters' events.
    ''' </summary>
    Friend WithEvents AppointmentBook1 As AppointmentBook
    Friend WithEvents OleDbUpdateCommand6 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand6 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand8 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand25 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand27 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand23 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand22 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand14 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand6 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daBusinessInfo As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbDeleteCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daCustomerList As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbInsertCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand18 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand19 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand14 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand14 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand14 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand17 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand26 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daDiscounts As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand24 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand13 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daShippers As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbUpdateCommand13 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand13 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand21 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand12 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand12 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand12 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand20 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand12 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand8 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand8 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' daProductList and daProductsList are separate fields with near-identical names, as are
    ''' daCustomers and daCustomerList, and daSuppliers and daSuppliersList, so an edit must pick
    ''' the intended one.
    ''' </summary>
    Friend WithEvents daProductList As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbInsertCommand8 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daProductsList As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand15 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand10 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand10 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand10 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand13 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand7 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand7 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand7 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand7 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand10 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daCustomers As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' The only OleDbConnection declared in this class, so any command here that takes its
    ''' connection from this component can only share this one.
    ''' </summary>
    Friend WithEvents ApptBookConnection As System.Data.OleDb.OleDbConnection
    Friend WithEvents daOrderDetails As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daPayMethods As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daAppointments As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daCustomerProductHistory As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daEmployees As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daCustomerServiceHistory As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daEmployeeList As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daPurchaseCategories As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daSuppliers As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbDeleteCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents daPurchaseDetails As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daProducts As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daPurchases As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daOrders As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daProductCategories As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daCustomerHistory As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daServiceList As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' The field order in this region carries no meaning, so a new field can go anywhere, but
    ''' removing one breaks compilation of any Handles clause that names it.
    ''' </summary>
    Friend WithEvents daSuppliersList As System.Data.OleDb.OleDbDataAdapter
#End Region

End Class

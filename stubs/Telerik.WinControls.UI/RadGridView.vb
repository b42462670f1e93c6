' Stand-in for Telerik UI for WinForms (not served by any registry): the grid is a Windows Forms
' DataGridView, and its MasterTemplate sets that grid's own columns and options.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    Public Enum GridViewAutoSizeColumnsMode
        None
        Fill
    End Enum

    Public Class TableViewDefinition
    End Class

    Public Class GridViewDataColumn
        Inherits DataGridViewTextBoxColumn
    End Class

    Public Class GridViewTextBoxColumn
        Inherits GridViewDataColumn
    End Class

    Public Class RadGridView
        Inherits DataGridView

        Public ReadOnly Property MasterTemplate As MasterGridViewTemplate
        ''' <summary>
        ''' This stub only stores the value; in Telerik, setting it to false hides the panel where
        ''' columns are dragged to group rows.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean

        Public Sub New()
            MasterTemplate = New MasterGridViewTemplate(Me)
        End Sub
    End Class

    Public Class MasterGridViewTemplate
        Implements ISupportInitialize

        Private ReadOnly grid As DataGridView

        Public Sub New(ByVal owner As DataGridView)
            grid = owner
        End Sub

        ''' <summary>
        ''' This stub only stores these four and ViewDefinition, while Telerik applies each of them
        ''' to the grid.
        ''' </summary>
        Public Property AllowCellContextMenu As Boolean
        Public Property AllowColumnChooser As Boolean
        Public Property AllowColumnHeaderContextMenu As Boolean
        Public Property AllowDragToGroup As Boolean
        Public Property ViewDefinition As TableViewDefinition

        Public WriteOnly Property AllowAddNewRow As Boolean
            Set(ByVal v As Boolean)
                grid.AllowUserToAddRows = v
            End Set
        End Property

        Public WriteOnly Property AllowDeleteRow As Boolean
            Set(ByVal v As Boolean)
                grid.AllowUserToDeleteRows = v
            End Set
        End Property

        Public WriteOnly Property AllowColumnReorder As Boolean
            Set(ByVal v As Boolean)
                grid.AllowUserToOrderColumns = v
            End Set
        End Property

        Public WriteOnly Property AllowColumnResize As Boolean
            Set(ByVal v As Boolean)
                grid.AllowUserToResizeColumns = v
            End Set
        End Property

        Public WriteOnly Property AutoSizeColumnsMode As GridViewAutoSizeColumnsMode
            Set(ByVal v As GridViewAutoSizeColumnsMode)
                grid.AutoSizeColumnsMode = If(v = GridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        Public ReadOnly Property Columns As DataGridViewColumnCollection
            Get
                Return grid.Columns
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

' Stand-in for the GridEX grid of the Janus suite, which no registry serves: a DataGridView with
' only the members that Main calls.
Imports System.Windows.Forms

Namespace Global.Janus.Windows.GridEX

    Public Enum InheritableBoolean
        [True]
        [False]
    End Enum

    Public Enum FilterMode
        Automatic
    End Enum

    Public Class GridEX
        Inherits DataGridView

        Public FilterMode As FilterMode

        ' Rebuilds the columns from the bound table.
        Public Sub RetrieveStructure()
            Dim table As Object = DataSource
            DataSource = Nothing
            DataSource = table
        End Sub

        ' The grid has a single table, so its columns are the grid's own.
        Public ReadOnly Property RootTable As GridEX
            Get
                Return Me
            End Get
        End Property

        Public Function GetRow() As DataGridViewRow
            Return CurrentRow
        End Function

        Public WriteOnly Property AllowEdit As InheritableBoolean
            Set(ByVal value As InheritableBoolean)
                [ReadOnly] = value = InheritableBoolean.False
                AllowUserToAddRows = Not [ReadOnly]
                AllowUserToDeleteRows = Not [ReadOnly]
            End Set
        End Property

        Public WriteOnly Property RowHeaders As InheritableBoolean
            Set(ByVal value As InheritableBoolean)
                RowHeadersVisible = value = InheritableBoolean.True
            End Set
        End Property

        Public WriteOnly Property ColumnAutoResize As Boolean
            Set(ByVal value As Boolean)
                AutoSizeColumnsMode = If(value, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property
    End Class

End Namespace

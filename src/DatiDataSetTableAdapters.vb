Option Strict Off
Option Explicit On

Imports Mono.Data.Sqlite

Namespace DatiDataSetTableAdapters

    '''<summary>
    '''Shared part of the TableAdapters: each query opens Dati.mdb (SQLite) with My.Settings.DatiConnectionString.
    '''Fill and GetData run the adapter's SELECT; Update writes the added, changed and deleted rows by key.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public MustInherit Class TableAdapterBase(Of T As {Global.System.Data.DataTable, New})
        Inherits Global.System.ComponentModel.Component

        Private ReadOnly _selectCommandText As String

        Private _clearBeforeFill As Boolean = True

        Protected Sub New(ByVal selectCommandText As String)
            MyBase.New()
            Me._selectCommandText = selectCommandText
        End Sub

        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(ByVal value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property

        Public Overridable Function Fill(ByVal dataTable As T) As Integer
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Return Load(dataTable, Me._selectCommandText)
        End Function

        Public Overridable Function GetData() As T
            Return Me.Query(Me._selectCommandText)
        End Function

        Public Overridable Function Update(ByVal dataTable As T) As Integer
            Using connection As SqliteConnection = Open(), adapter As New SqliteDataAdapter(Me._selectCommandText, connection), builder As New SqliteCommandBuilder(adapter)
                builder.ConflictOption = Global.System.Data.ConflictOption.OverwriteChanges
                Return adapter.Update(dataTable)
            End Using
        End Function

        '''<summary>Rows of a query in the adapter's typed table (extra columns of a join are added to it).</summary>
        Protected Function Query(ByVal commandText As String, ByVal ParamArray values() As Object) As T
            Dim dataTable As New T()
            Load(dataTable, commandText, values)
            Return dataTable
        End Function

        '''<summary>Rows of a query whose columns are not those of the typed table.</summary>
        Protected Shared Function QueryTable(ByVal commandText As String, ByVal ParamArray values() As Object) As Global.System.Data.DataTable
            Dim dataTable As New Global.System.Data.DataTable()
            Load(dataTable, commandText, values)
            Return dataTable
        End Function

        '''<summary>First column of the first row, or Nothing when there is no row or it is NULL.</summary>
        Protected Shared Function Scalar(ByVal commandText As String, ByVal ParamArray values() As Object) As Object
            Using connection As SqliteConnection = Open(), command As SqliteCommand = NewCommand(connection, commandText, values)
                Dim returnValue As Object = command.ExecuteScalar()
                If ((returnValue Is Nothing) OrElse (returnValue.GetType Is GetType(Global.System.DBNull))) Then
                    Return Nothing
                End If
                Return returnValue
            End Using
        End Function

        Protected Shared Function Execute(ByVal commandText As String, ByVal ParamArray values() As Object) As Integer
            Using connection As SqliteConnection = Open(), command As SqliteCommand = NewCommand(connection, commandText, values)
                Return command.ExecuteNonQuery()
            End Using
        End Function

        Private Shared Function Load(ByVal dataTable As Global.System.Data.DataTable, ByVal commandText As String, ByVal ParamArray values() As Object) As Integer
            Using connection As SqliteConnection = Open(), adapter As New SqliteDataAdapter(NewCommand(connection, commandText, values))
                Return adapter.Fill(dataTable)
            End Using
        End Function

        Private Shared Function Open() As SqliteConnection
            Dim connection As New SqliteConnection(Global.WelneRen.My.MySettings.Default.DatiConnectionString)
            connection.Open()
            Return connection
        End Function

        Private Shared Function NewCommand(ByVal connection As SqliteConnection, ByVal commandText As String, ByVal values() As Object) As SqliteCommand
            Dim command As New SqliteCommand(commandText, connection)
            For Each value As Object In values
                command.Parameters.Add(New SqliteParameter() With {.Value = If(value, Global.System.DBNull.Value)})
            Next
            Return command
        End Function
    End Class
End Namespace

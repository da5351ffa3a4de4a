' Stand-in for the ADODB COM library, which cannot be had here: only the members and enum values
' that Taltalia calls. It does the real work against MariaDB through MySqlConnector. A Recordset
' keeps its rows in a DataTable filled by a MySqlDataAdapter, Filter is a DataView over it, and
' Update writes the added and changed rows back by the table's primary key.
Imports System.Data
Imports MySqlConnector

Namespace ADODB

    Public Enum CursorLocationEnum
        adUseClient = 3
    End Enum

    Public Enum CursorTypeEnum
        adOpenUnspecified = -1
    End Enum

    Public Enum LockTypeEnum
        adLockPessimistic = 2
        adLockOptimistic = 3
    End Enum

    Public Enum DataTypeEnum
        adInteger = 3
        adVarChar = 200
        adVarWChar = 202
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Class Connection
        Friend db As MySqlConnection

        Public Sub Open(ByVal ConnectionString As String)
            db = New MySqlConnection(ConnectionString)
            db.Open()
        End Sub

        Public Sub Close()
            db.Close()
        End Sub
    End Class

    Public Class Parameter
        Public Value As Object
    End Class

    Public Class Parameters
        Friend list As New List(Of Parameter)

        Public Sub Append(ByVal Parameter As Parameter)
            list.Add(Parameter)
        End Sub
    End Class

    ''' <summary>
    ''' The ? placeholders of CommandText take the appended parameters by position.
    ''' </summary>
    Public Class Command
        Public ActiveConnection As Connection
        Public CommandText As String
        Public ReadOnly Parameters As New Parameters

        Public Function CreateParameter(ByVal Name As String, ByVal Type As DataTypeEnum, ByVal Direction As ParameterDirectionEnum, Optional ByVal Size As Integer = 0, Optional ByVal Value As Object = Nothing) As Parameter
            Return New Parameter With {.Value = Value}
        End Function

        Public Sub Execute()
            db_command().ExecuteNonQuery()
        End Sub

        ''' <summary>
        ''' A CommandText that is a bare table name opens the whole table.
        ''' </summary>
        Friend Function db_command() As MySqlCommand
            Dim text As String = CommandText.Trim()
            If Not text.Contains(" ") AndAlso Not text.Contains(vbLf) Then
                text = "SELECT * FROM " & text
            End If
            Dim command As New MySqlCommand(text, ActiveConnection.db)
            For Each p As Parameter In Parameters.list
                command.Parameters.Add(New MySqlParameter With {.Value = If(p.Value, DBNull.Value)})
            Next
            Return command
        End Function
    End Class

    Public Class Field
        Private ReadOnly rs As Recordset
        Private ReadOnly name As String

        Friend Sub New(ByVal rs As Recordset, ByVal name As String)
            Me.rs = rs
            Me.name = name
        End Sub

        Public Property Value As Object
            Get
                Return rs.current(name)
            End Get
            Set(ByVal value As Object)
                rs.current(name) = If(value, DBNull.Value)
            End Set
        End Property
    End Class

    Public Class Fields
        Private ReadOnly rs As Recordset

        Friend Sub New(ByVal rs As Recordset)
            Me.rs = rs
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As Field
            Get
                Return New Field(rs, name)
            End Get
        End Property
    End Class

    Public Class Recordset
        Public CursorLocation As CursorLocationEnum
        Private adapter As MySqlDataAdapter
        Private table As DataTable
        Private view As DataView
        Private position As Integer
        Friend current As DataRow

        ''' <summary>
        ''' Source is a Command, or SQL text run on ActiveConnection.
        ''' </summary>
        Public Sub Open(ByVal Source As Object, Optional ByVal ActiveConnection As Object = Nothing, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockOptimistic)
            Dim command As Command = TryCast(Source, Command)
            If command Is Nothing Then
                command = New Command With {.ActiveConnection = ActiveConnection, .CommandText = Source}
            End If
            adapter = New MySqlDataAdapter(command.db_command())
            Dim builder As New MySqlCommandBuilder(adapter)
            builder.ConflictOption = ConflictOption.OverwriteChanges
            table = New DataTable
            adapter.Fill(table)
            view = New DataView(table)
            MoveFirst()
        End Sub

        Public ReadOnly Property RecordCount As Integer
            Get
                Return view.Count
            End Get
        End Property

        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Me)
            End Get
        End Property

        ''' <summary>
        ''' Setting a filter such as id='12' leaves only the matching rows and moves to the first.
        ''' </summary>
        Public Property Filter As String
            Get
                Return view.RowFilter
            End Get
            Set(ByVal value As String)
                view.RowFilter = value
                MoveFirst()
            End Set
        End Property

        Public Sub MoveFirst()
            position = 0
            move()
        End Sub

        Public Sub MoveNext()
            position += 1
            move()
        End Sub

        Private Sub move()
            current = If(position < view.Count, view(position).Row, Nothing)
        End Sub

        Public Sub AddNew()
            current = table.NewRow()
        End Sub

        Public Sub Update()
            If current.RowState = DataRowState.Detached Then
                table.Rows.Add(current)
            End If
            adapter.Update(table)
        End Sub

        Public Sub Close()
            adapter.Dispose()
        End Sub
    End Class

End Namespace

' Stand-in for the ADODB COM library, which cannot be had here: only the members that PDFEngine4
' calls, each statement handed on to PostgreSQL through Npgsql.
Imports System.Collections.Generic
Imports System.Text
Imports Npgsql

Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenDynamic = 2
    End Enum

    Public Enum LockTypeEnum
        adLockOptimistic = 3
    End Enum

    Public Enum DataTypeEnum
        adVarWChar = 202
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Class Connection
        Friend Npgsql As NpgsqlConnection

        Public Sub Open(ConnectionString As String)
            Npgsql = New NpgsqlConnection(ConnectionString)
            Npgsql.Open()
        End Sub

        Public ReadOnly Property State As ObjectStateEnum
            Get
                If Npgsql IsNot Nothing AndAlso Npgsql.State = System.Data.ConnectionState.Open Then Return ObjectStateEnum.adStateOpen
                Return ObjectStateEnum.adStateClosed
            End Get
        End Property
    End Class

    Public Class Parameter
        Public Value As Object
    End Class

    Public Class Parameters
        Friend ReadOnly Items As New List(Of Parameter)

        Public Sub Append(Item As Parameter)
            Items.Add(Item)
        End Sub
    End Class

    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New Parameters

        ''' <summary>
        ''' Name, Type, Direction and Size are ignored and only the value is kept, unlike ADODB,
        ''' whose Parameter keeps them; ToNpgsql then binds values purely by position.
        ''' </summary>
        Public Function CreateParameter(Name As String, Type As DataTypeEnum, Direction As ParameterDirectionEnum, Size As Integer, Value As Object) As Parameter
            Return New Parameter With {.Value = Value}
        End Function

        Public Sub Execute()
            Using cmd = ToNpgsql()
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>
        ''' Does nothing in this stub, whereas ADODB's Cancel stops a pending asynchronous
        ''' execution.
        ''' </summary>
        Public Sub Cancel()
        End Sub

        ''' <summary>
        ''' SQL Server's [name] quoting becomes "name" and each ? mark becomes the next parameter,
        ''' outside string literals; the values go as untyped text, which PostgreSQL converts to
        ''' the type of the column they meet, as SQL Server does.
        ''' </summary>
        Friend Function ToNpgsql() As NpgsqlCommand
            Dim cmd As New NpgsqlCommand With {.Connection = ActiveConnection.Npgsql}
            Dim Sql As New StringBuilder
            Dim InLiteral As Boolean = False
            For Each c As Char In CommandText
                If c = "'"c Then InLiteral = Not InLiteral
                If InLiteral OrElse c = "'"c Then
                    Sql.Append(c)
                ElseIf c = "["c OrElse c = "]"c Then
                    Sql.Append(""""c)
                ElseIf c = "?"c Then
                    Dim Name As String = "p" & (cmd.Parameters.Count + 1)
                    cmd.Parameters.Add(New NpgsqlParameter(Name, NpgsqlTypes.NpgsqlDbType.Unknown) With {.Value = Parameters.Items(cmd.Parameters.Count).Value})
                    Sql.Append("@" & Name)
                Else
                    Sql.Append(c)
                End If
            Next
            cmd.CommandText = Sql.ToString
            Return cmd
        End Function
    End Class

    Public Class Field
        Private ReadOnly Owner As Recordset
        Private ReadOnly Ordinal As Integer
        Public ReadOnly Property Name As String

        Friend Sub New(Owner As Recordset, Ordinal As Integer, Name As String)
            Me.Owner = Owner
            Me.Ordinal = Ordinal
            Me.Name = Name
        End Sub

        Public ReadOnly Property Value As Object
            Get
                Return Owner.CurrentRow(Ordinal)
            End Get
        End Property
    End Class

    Public Class Fields
        Friend ReadOnly Items As New List(Of Field)

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                If TypeOf Index Is String Then
                    Dim Found As Field = Items.Find(Function(f) String.Equals(f.Name, Index, StringComparison.OrdinalIgnoreCase))
                    If Found Is Nothing Then Throw New IndexOutOfRangeException("Item cannot be found in the collection: " & Index)
                    Return Found
                End If
                Return Items(CInt(Index))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Open reads every row at once, so that other statements can run on the connection while
    ''' the rows are read.
    ''' </summary>
    Public Class Recordset
        Public Property ActiveConnection As Connection
        ''' <summary>
        ''' CursorType and LockType are only stored and never read by Open, whereas ADODB uses them
        ''' to choose the cursor and locking.
        ''' </summary>
        Public Property CursorType As CursorTypeEnum
        Public Property LockType As LockTypeEnum
        Public ReadOnly Property Fields As New Fields
        Private Rows As List(Of Object())
        Private Position As Integer

        Public Sub Open(Source As Object)
            Dim cmd As Command = TryCast(Source, Command)
            If cmd Is Nothing Then cmd = New Command With {.ActiveConnection = ActiveConnection, .CommandText = Source}
            Using npgsqlCommand = cmd.ToNpgsql(), Reader = npgsqlCommand.ExecuteReader()
                Fields.Items.Clear()
                For i As Integer = 0 To Reader.FieldCount - 1
                    Fields.Items.Add(New Field(Me, i, Reader.GetName(i)))
                Next
                Rows = New List(Of Object())
                While Reader.Read()
                    Dim Row(Reader.FieldCount - 1) As Object
                    Reader.GetValues(Row)
                    Rows.Add(Row)
                End While
            End Using
            Position = 0
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                If Rows Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
                Return Position >= Rows.Count
            End Get
        End Property

        Public Sub MoveNext()
            ' No check here: ADODB raises an error on MoveNext when EOF is already true, while
            ' this stub just moves further past the end.
            Position += 1
        End Sub

        Public Sub Close()
            Rows = Nothing
        End Sub

        Friend ReadOnly Property CurrentRow As Object()
            Get
                If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
                Return Rows(Position)
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Return Fields(Index)
            End Get
        End Property
    End Class

End Namespace

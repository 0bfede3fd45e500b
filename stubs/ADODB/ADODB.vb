' Stand-in for ADO (ADODB) with the Jet provider, which can't be had here. It holds only the members
' clsDB calls and hands the work on to SQLite: Kartei.mdb is a SQLite database.

Public Enum CursorLocationEnum
    adUseClient = 3
End Enum

Public Enum ConnectModeEnum
    adModeReadWrite = 3
End Enum

Public Enum ObjectStateEnum
    adStateClosed = 0
    adStateOpen = 1
End Enum

Public Enum CursorTypeEnum
    adOpenUnspecified = -1
End Enum

Public Enum LockTypeEnum
    adLockOptimistic = 3
End Enum

Public Class Connection
    Public CursorLocation As CursorLocationEnum
    Public Mode As ConnectModeEnum
    Public Provider As String
    Friend Database As SQLiteConnection

    ''' <summary>Opens the database file; a backslash in the path is read as a directory separator.</summary>
    Public Sub Open(ByVal ConnectionString As String)
        Dim Path As String = ConnectionString.Replace("\"c, System.IO.Path.DirectorySeparatorChar)
        Database = New SQLiteConnection("Data Source=" & Path)
        Database.Open()
    End Sub
End Class

Public Class Field
    Private ReadOnly Owner As Recordset
    Private ReadOnly Index As Integer

    Friend Sub New(ByVal Owner As Recordset, ByVal Index As Integer)
        Me.Owner = Owner
        Me.Index = Index
    End Sub

    Public ReadOnly Property Value() As Object
        Get
            Return Owner.Rows(Owner.Position)(Index)
        End Get
    End Property
End Class

Public Class Fields
    Private ReadOnly Items As New List(Of Field)

    Friend Sub New(ByVal Owner As Recordset, ByVal Count As Integer)
        For i As Integer = 0 To Count - 1
            Items.Add(New Field(Owner, i))
        Next
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return Items.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Integer) As Field
        Get
            Return Items(Index)
        End Get
    End Property
End Class

''' <summary>
''' A statement that returns rows is read whole, as a client-side cursor does; any other statement is
''' executed and leaves the recordset closed.
''' </summary>
Public Class Recordset
    Friend Rows As New List(Of Object())
    Private FieldList As Fields
    Private OpenState As ObjectStateEnum = ObjectStateEnum.adStateClosed
    Friend Position As Integer

    Public ReadOnly Property State() As ObjectStateEnum
        Get
            Return OpenState
        End Get
    End Property

    Public ReadOnly Property RecordCount() As Integer
        Get
            Return Rows.Count
        End Get
    End Property

    Public ReadOnly Property Fields() As Fields
        Get
            Return FieldList
        End Get
    End Property

    Public Sub Open(ByVal Source As String, ByVal ActiveConnection As Connection, ByVal CursorType As CursorTypeEnum, ByVal LockType As LockTypeEnum)
        Using Command As New SQLiteCommand(Source, ActiveConnection.Database)
            Using Reader As SQLiteDataReader = Command.ExecuteReader()
                If Reader.FieldCount = 0 Then Return
                Rows = New List(Of Object())
                Do While Reader.Read()
                    Dim Row(Reader.FieldCount - 1) As Object
                    Reader.GetValues(Row)
                    Rows.Add(Row)
                Loop
                FieldList = New Fields(Me, Reader.FieldCount)
            End Using
        End Using
        Position = 0
        OpenState = ObjectStateEnum.adStateOpen
    End Sub

    Public Sub MoveNext()
        Position += 1
    End Sub

    Public Sub Close()
        Rows = New List(Of Object())
        FieldList = Nothing
        OpenState = ObjectStateEnum.adStateClosed
    End Sub
End Class

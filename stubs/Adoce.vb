' Stand-in for the device's ADOCE database library (InTheHand.AdoceNet and InTheHand.Data.Adoce):
' a small replacement with only the members the program calls, running real queries on the WinCK
' file through SQLite (Mono.Data.Sqlite). AddNew/Update write into the file.

Namespace InTheHand.AdoceNet

    Public Enum LockType
        adLockReadOnly = 1
        adLockOptimistic = 3
        Optimistic = 3
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Class Connection
        Friend Db As SqliteConnection

        ' Device paths use "\"; the file is opened under this machine's separator.
        Public Sub Open(ByVal path As String)
            If Not Db Is Nothing AndAlso Db.State = ConnectionState.Open Then Db.Close()
            Dim file As String = path.Replace("\", IO.Path.DirectorySeparatorChar)
            If Not IO.File.Exists(file) Then Throw New IO.FileNotFoundException("Database not found", file)
            Db = New SqliteConnection("Data Source=" & file)
            Db.Open()
        End Sub

        Public ReadOnly Property State() As ConnectionState
            Get
                If Db Is Nothing Then Return ConnectionState.Closed
                Return Db.State
            End Get
        End Property
    End Class

    Public Class Field
        Private _value As Object
        Friend Changed As Boolean
        Public ReadOnly Property Name() As String
        Public Sub New(ByVal name As String, ByVal value As Object)
            Me.Name = name
            _value = value
        End Sub
        Public Property Value() As Object
            Get
                Return _value
            End Get
            Set(ByVal v As Object)
                _value = v
                Changed = True
            End Set
        End Property
    End Class

    Public Class Fields
        Friend List As New List(Of Field)
        Public ReadOnly Property Count() As Integer
            Get
                Return List.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Object) As Field
            Get
                Return List(CInt(index))
            End Get
        End Property
    End Class

    Public Class Recordset
        Private con As Connection
        Private table As String
        Private names As New List(Of String)
        Private rows As New List(Of Object())
        Private rowids As New List(Of Long)
        Private pos As Integer
        Private adding As Boolean
        Private current As Fields
        Private opened As Boolean

        Public Sub Open(ByVal sql As String, ByVal con As Connection)
            Open(sql, con, LockType.adLockReadOnly, CommandType.Text)
        End Sub

        ' A "select ... from <table>" reads all rows with their rowid so that Update can write back;
        ' any other statement is executed as it is.
        Public Sub Open(ByVal sql As String, ByVal con As Connection, ByVal lock As LockType, ByVal type As CommandType)
            Me.con = con
            names.Clear() : rows.Clear() : rowids.Clear()
            table = Nothing
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(sql, "^\s*select\s+(.*?)\s+from\s+(\w+)(.*)$", Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline)
            Using cmd As New SqliteCommand(sql, con.Db)
                If Not m.Success Then
                    cmd.ExecuteNonQuery()
                Else
                    table = m.Groups(2).Value
                    cmd.CommandText = "select rowid, " & m.Groups(1).Value & " from " & table & m.Groups(3).Value
                    Using r As SqliteDataReader = cmd.ExecuteReader()
                        For i As Integer = 1 To r.FieldCount - 1
                            names.Add(r.GetName(i))
                        Next
                        While r.Read()
                            Dim vals(r.FieldCount - 2) As Object
                            For i As Integer = 1 To r.FieldCount - 1
                                vals(i - 1) = r.GetValue(i)
                            Next
                            rowids.Add(r.GetInt64(0))
                            rows.Add(vals)
                        End While
                    End Using
                End If
            End Using
            opened = True
            adding = False
            pos = 0
            Load()
        End Sub

        Private Sub Load()
            current = New Fields
            For i As Integer = 0 To names.Count - 1
                Dim v As Object = DBNull.Value
                If pos >= 0 AndAlso pos < rows.Count Then v = rows(pos)(i)
                current.List.Add(New Field(names(i), v))
            Next
        End Sub

        Public ReadOnly Property Fields() As Fields
            Get
                Return current
            End Get
        End Property

        Public ReadOnly Property EOF() As Boolean
            Get
                Return pos >= rows.Count
            End Get
        End Property

        Public ReadOnly Property BOF() As Boolean
            Get
                Return pos < 0 OrElse rows.Count = 0
            End Get
        End Property

        Public ReadOnly Property State() As ObjectStateEnum
            Get
                If opened Then Return ObjectStateEnum.adStateOpen
                Return ObjectStateEnum.adStateClosed
            End Get
        End Property

        Public Sub MoveNext()
            If pos < rows.Count Then pos += 1
            Load()
        End Sub

        Public Sub MovePrevious()
            If pos >= 0 Then pos -= 1
            Load()
        End Sub

        Public Sub MoveLast()
            pos = rows.Count - 1
            Load()
        End Sub

        Public Sub AddNew()
            adding = True
            Load()
            For Each f As Field In current.List
                f.Value = DBNull.Value
                f.Changed = False
            Next
        End Sub

        ' Writes the current fields: a new row after AddNew, else the changed fields of the current row.
        Public Sub Update()
            If table Is Nothing Then Return
            Using cmd As New SqliteCommand(con.Db)
                Dim setList As New List(Of String)
                For i As Integer = 0 To current.List.Count - 1
                    If current.List(i).Changed Then
                        setList.Add("[" & names(i) & "]")
                        cmd.Parameters.AddWithValue("@p" & setList.Count, current.List(i).Value)
                    End If
                Next
                If setList.Count = 0 Then Return
                If adding Then
                    Dim ps As New List(Of String)
                    For i As Integer = 1 To setList.Count
                        ps.Add("@p" & i)
                    Next
                    cmd.CommandText = "insert into " & table & " (" & String.Join(",", setList.ToArray) & ") values (" & String.Join(",", ps.ToArray) & ")"
                    cmd.ExecuteNonQuery()
                    Dim vals(names.Count - 1) As Object
                    For i As Integer = 0 To names.Count - 1
                        vals(i) = current.List(i).Value
                    Next
                    cmd.CommandText = "select last_insert_rowid()"
                    rowids.Add(CLng(cmd.ExecuteScalar()))
                    rows.Add(vals)
                    pos = rows.Count - 1
                    adding = False
                ElseIf pos >= 0 AndAlso pos < rows.Count Then
                    For i As Integer = 0 To setList.Count - 1
                        setList(i) = setList(i) & "=@p" & (i + 1)
                    Next
                    cmd.CommandText = "update " & table & " set " & String.Join(",", setList.ToArray) & " where rowid=@rid"
                    cmd.Parameters.AddWithValue("@rid", rowids(pos))
                    cmd.ExecuteNonQuery()
                    For i As Integer = 0 To names.Count - 1
                        rows(pos)(i) = current.List(i).Value
                    Next
                End If
            End Using
            Load()
        End Sub

        Public Sub Close()
            opened = False
            adding = False
        End Sub
    End Class

End Namespace

Namespace InTheHand.Data.Adoce

    Public Class AdoceConnection
        Inherits InTheHand.AdoceNet.Connection
    End Class

    Public Class AdoceDataAdapter
        Private sql As String
        Private con As AdoceConnection

        Public Sub New(ByVal sql As String, ByVal con As AdoceConnection)
            Me.sql = sql
            Me.con = con
        End Sub

        Public Function Fill(ByVal ds As DataSet, ByVal name As String) As Integer
            Using a As New SqliteDataAdapter(sql, con.Db)
                Return a.Fill(ds, name)
            End Using
        End Function
    End Class

    Public Class AdoceCommand
    End Class

    Public Class AdoceDataReader
    End Class

End Namespace

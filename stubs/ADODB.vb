' Stand-in for ADODB (Microsoft ActiveX Data Objects, a COM library of Windows): the members that
' haikuPK calls, over SQLite through Mono.Data.Sqlite. HaDB.mdb is an SQLite file here. The Jet
' SQL the program sends is turned into SQLite's ("DELETE * FROM", #date# literals); column names
' are matched without regard to case; Yes/No columns come back as Boolean, date columns as Date.
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenUnspecified = -1
        adOpenForwardOnly = 0
        adOpenKeyset = 1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockUnspecified = -1
        adLockReadOnly = 1
        adLockPessimistic = 2
        adLockOptimistic = 3
        adLockBatchOptimistic = 4
    End Enum

    Public Class Connection
        Friend Db As SqliteConnection

        ' Like ADO, a connection that fails to open stays closed.
        Public Sub Open(ByVal ConnectionString As String)
            Dim c As New SqliteConnection("Data Source=" & DataSourceOf(ConnectionString) & ";Version=3;FailIfMissing=True;")
            c.Open()
            Db = c
        End Sub

        ''' <summary>
        ''' Closing a connection that is already closed does nothing here, while ADO raises an error
        ''' for an operation on a closed object.
        ''' </summary>
        Public Sub Close()
            If Db IsNot Nothing Then Db.Close()
            Db = Nothing
        End Sub

        ''' <summary>
        ''' Unlike ADO, where Execute returns a Recordset, this stub returns nothing, and it takes
        ''' no RecordsAffected or Options arguments.
        ''' </summary>
        Public Sub Execute(ByVal CommandText As String)
            Using cmd As New SqliteCommand(ToSqlite(CommandText), Db)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ' "Provider=...;Data Source=C:\dir\HaDB.mdb;" gives the file's path with "/" separators.
        Friend Shared Function DataSourceOf(ByVal ConnectionString As String) As String
            Dim m As Match = Regex.Match(ConnectionString, "Data Source=([^;]+)", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New ArgumentException("Data Source がありません: " & ConnectionString)
            Return m.Groups(1).Value.Trim().Replace("\", "/")
        End Function

        Friend Shared Function ToSqlite(ByVal Sql As String) As String
            Sql = Regex.Replace(Sql, "DELETE\s+\*\s+FROM", "DELETE FROM", RegexOptions.IgnoreCase)
            Return Regex.Replace(Sql, "#([^#]+)#", Function(m) "'" & DateTime.Parse(m.Groups(1).Value, CultureInfo.CurrentCulture).ToString("yyyy-MM-dd HH:mm:ss") & "'")
        End Function
    End Class

    Public Class Field
        Private ReadOnly Owner As Recordset
        Private ReadOnly Index As Integer

        Friend Sub New(ByVal Owner As Recordset, ByVal Index As Integer)
            Me.Owner = Owner
            Me.Index = Index
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Owner.Cols(Index)
            End Get
        End Property

        Public Property Value As Object
            Get
                Return Owner.CurrentRow()(Index)
            End Get
            Set(ByVal v As Object)
                Owner.SetValue(Index, v)
            End Set
        End Property
    End Class

    Public Class Fields
        Private ReadOnly Owner As Recordset

        Friend Sub New(ByVal Owner As Recordset)
            Me.Owner = Owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Owner.Cols.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                If TypeOf Index Is String Then
                    Dim i As Integer = Owner.Cols.FindIndex(Function(c) String.Equals(c, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If i < 0 Then Throw New IndexOutOfRangeException("項目がありません: " & CStr(Index))
                    Return New Field(Owner, i)
                End If
                If CInt(Index) < 0 Or CInt(Index) >= Owner.Cols.Count Then Throw New IndexOutOfRangeException("項目がありません: " & CStr(Index))
                Return New Field(Owner, CInt(Index))
            End Get
        End Property
    End Class

    Public Class Recordset
        Private Con As SqliteConnection
        Private Source As String
        Private Table As String
        Friend Cols As New List(Of String)
        Private Types As New List(Of String)
        Private Rows As New List(Of Object())
        Private Rids As New List(Of Long)
        Private Deleted As New List(Of Boolean)
        Private Dirty As New HashSet(Of Integer)
        Private Adding As Boolean
        Private Pos As Integer

        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Me)
            End Get
        End Property

        ' Like ADO, a recordset that is closed, or whose Open failed, raises instead of answering.
        Public ReadOnly Property EOF As Boolean
            Get
                If Con Is Nothing Then Throw New InvalidOperationException("レコードセットが閉じています。")
                Return Pos >= Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' BOF answers even on a closed recordset, and on an empty one it is False because Pos
        ''' starts at 0; ADO raises on a closed recordset and reports both BOF and EOF as True when
        ''' a recordset is empty.
        ''' </summary>
        Public ReadOnly Property BOF As Boolean
            Get
                Return Pos < 0
            End Get
        End Property

        ' ActiveConnection is an open Connection or a connection string; cursor and lock types
        ' make no difference here: every recordset can be moved both ways and updated.
        Public Sub Open(ByVal Source As Object, ByVal ActiveConnection As Object, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional ByVal Options As Integer = -1)
            If TypeOf ActiveConnection Is Connection Then
                Con = CType(ActiveConnection, Connection).Db
            Else
                Dim c As New Connection
                c.Open(CStr(ActiveConnection))
                Con = c.Db
            End If
            If Con Is Nothing Then Throw New InvalidOperationException("接続が開いていません。")
            Me.Source = CStr(Source)
            Try
                Load()
            Catch
                Con = Nothing ' a recordset whose Open failed stays closed, as in ADO
                Throw
            End Try
        End Sub

        Private Sub Load()
            Dim sql As String = Connection.ToSqlite(Source)
            Dim m As Match = Regex.Match(sql, "^\s*SELECT\s+\*\s+FROM\s+([^\s;]+)", RegexOptions.IgnoreCase)
            Table = Nothing
            If m.Success Then
                Table = m.Groups(1).Value
                sql = "SELECT rowid, * FROM " & sql.Substring(m.Groups(1).Index)
            End If
            Cols.Clear() : Types.Clear() : Rows.Clear() : Rids.Clear() : Deleted.Clear() : Dirty.Clear()
            Adding = False
            Using cmd As New SqliteCommand(sql, Con), rd As SqliteDataReader = cmd.ExecuteReader()
                Dim first As Integer = If(Table Is Nothing, 0, 1)
                For i As Integer = first To rd.FieldCount - 1
                    Cols.Add(rd.GetName(i))
                    Types.Add(rd.GetDataTypeName(i).ToUpperInvariant())
                Next
                While rd.Read()
                    Dim row(Cols.Count - 1) As Object
                    For i As Integer = 0 To Cols.Count - 1
                        row(i) = ReadForm(Types(i), rd.GetValue(i + first))
                    Next
                    Rows.Add(row)
                    Rids.Add(If(first = 1, CLng(rd.GetValue(0)), -1L))
                    Deleted.Add(False)
                End While
            End Using
            Pos = 0
        End Sub

        ' The value as the program sees it, from what SQLite stores.
        Private Shared Function ReadForm(ByVal Type As String, ByVal v As Object) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            If Type.Contains("BIT") Or Type.Contains("BOOL") Or Type.Contains("YESNO") Then Return CBool(v)
            If Type.Contains("DATE") Or Type.Contains("TIME") Then Return CDate(v)
            If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
            Return v
        End Function

        ' The value as SQLite stores it: Yes/No as 1 or 0, dates as "yyyy-MM-dd HH:mm:ss".
        Private Shared Function StoreForm(ByVal Type As String, ByVal v As Object) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            If Type.Contains("BIT") Or Type.Contains("BOOL") Or Type.Contains("YESNO") Then Return If(CBool(v), 1L, 0L)
            If Type.Contains("DATE") Or Type.Contains("TIME") Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss")
            If Type.Contains("INT") Then Return CLng(v)
            If Type.Contains("REAL") Or Type.Contains("SINGLE") Or Type.Contains("DOUBLE") Then Return CDbl(v)
            Return v
        End Function

        Friend Function CurrentRow() As Object()
            If Pos < 0 Or Pos >= Rows.Count Then Throw New InvalidOperationException("BOF か EOF が True です。現在のレコードがありません。")
            Return Rows(Pos)
        End Function

        Friend Sub SetValue(ByVal Index As Integer, ByVal v As Object)
            ' Only a recordset opened with SELECT * FROM one table can be changed in this stub;
            ' ADO can also update rows from other updatable queries.
            If Table Is Nothing Then Throw New InvalidOperationException("このレコードセットは更新できません。")
            CurrentRow()(Index) = ReadForm(Types(Index), StoreForm(Types(Index), v))
            Dirty.Add(Index)
        End Sub

        Public Sub AddNew()
            Flush()
            Dim row(Cols.Count - 1) As Object
            For i As Integer = 0 To Cols.Count - 1
                row(i) = DBNull.Value
            Next
            Rows.Add(row)
            Rids.Add(-1)
            Deleted.Add(False)
            Pos = Rows.Count - 1
            Adding = True
        End Sub

        Public Sub Update()
            If Adding Then
                Dim names As New List(Of String), marks As New List(Of String)
                Using cmd As New SqliteCommand(Con)
                    For Each i As Integer In Dirty
                        names.Add("""" & Cols(i) & """")
                        marks.Add("@p" & i)
                        cmd.Parameters.AddWithValue("@p" & i, StoreForm(Types(i), Rows(Pos)(i)))
                    Next
                    If names.Count = 0 Then
                        cmd.CommandText = "INSERT INTO " & Table & " DEFAULT VALUES"
                    Else
                        cmd.CommandText = "INSERT INTO " & Table & " (" & String.Join(", ", names) & ") VALUES (" & String.Join(", ", marks) & ")"
                    End If
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "SELECT last_insert_rowid()"
                    Rids(Pos) = CLng(cmd.ExecuteScalar())
                End Using
            ElseIf Dirty.Count > 0 Then
                Dim sets As New List(Of String)
                Using cmd As New SqliteCommand(Con)
                    For Each i As Integer In Dirty
                        sets.Add("""" & Cols(i) & """ = @p" & i)
                        cmd.Parameters.AddWithValue("@p" & i, StoreForm(Types(i), Rows(Pos)(i)))
                    Next
                    cmd.CommandText = "UPDATE " & Table & " SET " & String.Join(", ", sets) & " WHERE rowid = @rid"
                    cmd.Parameters.AddWithValue("@rid", Rids(Pos))
                    cmd.ExecuteNonQuery()
                End Using
            End If
            Adding = False
            Dirty.Clear()
        End Sub

        ' Like ADO, moving off a changed record saves it.
        Private Sub Flush()
            If Adding Or Dirty.Count > 0 Then Update()
        End Sub

        Public Sub Delete()
            CurrentRow()
            Using cmd As New SqliteCommand("DELETE FROM " & Table & " WHERE rowid = @rid", Con)
                cmd.Parameters.AddWithValue("@rid", Rids(Pos))
                cmd.ExecuteNonQuery()
            End Using
            Deleted(Pos) = True
            Dirty.Clear()
            Adding = False
        End Sub

        Public Sub MoveFirst()
            Flush()
            Pos = 0
            While Pos < Rows.Count AndAlso Deleted(Pos)
                Pos += 1
            End While
        End Sub

        Public Sub MoveNext()
            Flush()
            If Pos >= Rows.Count Then Throw New InvalidOperationException("EOF が True です。")
            Pos += 1
            While Pos < Rows.Count AndAlso Deleted(Pos)
                Pos += 1
            End While
        End Sub

        Public Sub MoveLast()
            Flush()
            Pos = Rows.Count - 1
            While Pos >= 0 AndAlso Deleted(Pos)
                Pos -= 1
            End While
            If Pos < 0 Then Pos = Rows.Count
        End Sub

        Public Sub Requery(Optional ByVal Options As Integer = -1)
            Flush()
            Load()
        End Sub

        ''' <summary>
        ''' Pending changes are written before closing, and closing twice raises nothing; ADO raises
        ''' an error when Close comes during an edit or on a recordset that is already closed.
        ''' </summary>
        Public Sub Close()
            Flush()
            Rows.Clear()
            Con = Nothing
        End Sub
    End Class

End Namespace

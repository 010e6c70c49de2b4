' Stand-in for the ADODB COM library (ADO over Jet): each ".mdb" is an SQLite database read through Mono.Data.Sqlite.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("ADOX")>

Namespace ADODB
    Public Enum CursorTypeEnum
        adOpenKeyset = 1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockOptimistic = 3
    End Enum

    Public Enum CursorLocationEnum
        adUseServer = 2
        adUseClient = 3
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Enum SchemaEnum
        adSchemaIndexes = 12
    End Enum

    Public Enum SearchDirectionEnum
        adSearchForward = 1
    End Enum

    Public Enum DataTypeEnum
        adEmpty = 0
        adInteger = 3
        adDouble = 5
        adCurrency = 6
        adDate = 7
        adBoolean = 11
        adUnsignedTinyInt = 17
        adVarWChar = 202
        adLongVarWChar = 203
    End Enum

    Public Class Connection
        Public Property ConnectionString As String = ""
        Friend Db As SqliteConnection

        ''' <summary>An argument without "=" is taken as the database path (Data Source).</summary>
        Public Sub Open(Optional ConnectionString As String = "")
            If ConnectionString <> "" Then Me.ConnectionString = If(ConnectionString.Contains("="), ConnectionString, Me.ConnectionString & ";Data Source=" & ConnectionString)
            Dim src = ""
            For Each part In Me.ConnectionString.Split(";"c)
                Dim kv = part.Split(New Char() {"="c}, 2)
                If kv.Length = 2 AndAlso kv(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then src = kv(1).Trim().Replace("\", "/")
            Next
            If Not File.Exists(src) Then Throw New FileNotFoundException("Could not find file '" & src & "'.")
            Db = New SqliteConnection("Data Source=" & src)
            Db.Open()
        End Sub

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(Db Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        Public Sub Close()
            Db.Close()
            Db = Nothing
        End Sub

        ''' <summary>One row per indexed column; a primary key counts as an index named PrimaryKey.</summary>
        Public Function OpenSchema(Schema As SchemaEnum) As Recordset
            ' The Schema argument is ignored, so every call returns this index listing, unlike
            ' ADO, where each SchemaEnum value selects a different schema rowset.
            Dim rows As New List(Of Object())
            For Each t In Query("SELECT name FROM sqlite_master WHERE type='table'")
                Dim hasPk = False
                For Each ix In Query("PRAGMA index_list(" & Lit(t(0)) & ")")
                    Dim isPk = CStr(ix(3)) = "pk"
                    hasPk = hasPk Or isPk
                    For Each c In Query("PRAGMA index_info(" & Lit(ix(1)) & ")")
                        rows.Add({t(0), If(isPk, "PrimaryKey", ix(1)), isPk, CLng(ix(2)) <> 0, c(2)})
                    Next
                Next
                If Not hasPk Then
                    For Each c In Query("PRAGMA table_info(" & Lit(t(0)) & ")").Where(Function(r) CLng(r(5)) > 0)
                        rows.Add({t(0), "PrimaryKey", True, True, c(1)})
                    Next
                End If
            Next
            Dim rs As New Recordset
            rs.Names.AddRange({"TABLE_NAME", "INDEX_NAME", "PRIMARY_KEY", "UNIQUE", "COLUMN_NAME"})
            rs.Rows.AddRange(rows)
            rs.Filter = ""
            Return rs
        End Function

        Public Sub Execute(CommandText As String)
            ' Nothing is returned and there are no RecordsAffected or Options arguments, unlike
            ' ADO, whose Execute returns a Recordset.
            Query(Recordset.JetToSqlite(CommandText))
        End Sub

        Friend Shared Function Lit(v As Object) As String
            Return "'" & CStr(v).Replace("'", "''") & "'"
        End Function

        Friend Function Query(sql As String, ParamArray args() As Object) As List(Of Object())
            Dim rows As New List(Of Object())
            Using cmd As New SqliteCommand(sql, Db)
                For i = 0 To args.Length - 1 ' a Boolean is stored the Jet way, True as -1
                    cmd.Parameters.AddWithValue("@p" & i, If(TypeOf args(i) Is Boolean, If(args(i), -1, 0), If(args(i), DBNull.Value)))
                Next
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        Dim v(r.FieldCount - 1) As Object
                        r.GetValues(v)
                        rows.Add(v)
                    End While
                End Using
            End Using
            Return rows
        End Function
    End Class

    Public Class Recordset
        Public Property CursorType As CursorTypeEnum
        Public Property CursorLocation As CursorLocationEnum
        Public Property ActiveConnection As Object
        Friend Names As New List(Of String), Tables As New List(Of String), Cols As New List(Of String), AutoInc As New List(Of Boolean), Keys As New List(Of Boolean)
        Friend Rows As New List(Of Object()), Orig As New List(Of Object()), View As New List(Of Integer), Pos As Integer, NewRow As Integer = -1
        Friend Changed As New HashSet(Of Integer)
        Private Conn As Connection, _Filter As Object = ""

        Public Sub let_ActiveConnection(c As Object)
            ActiveConnection = c
        End Sub

        ''' <summary>Source is Jet SQL or, when it is not a SELECT, a table name. All rows are read at once.</summary>
        Public Sub Open(Source As Object, Optional ActiveConnection As Object = Nothing, Optional CursorType As Object = Nothing, Optional LockType As Object = Nothing)
            If ActiveConnection IsNot Nothing Then Me.ActiveConnection = ActiveConnection
            ' Only a Connection object works here, unlike ADO, which also accepts a connection
            ' string as ActiveConnection.
            Conn = Me.ActiveConnection
            Dim sql = CStr(Source).Trim()
            If Not sql.StartsWith("select", StringComparison.OrdinalIgnoreCase) Then sql = "SELECT * FROM [" & sql & "]"
            Close()
            ' CursorType and LockType are ignored and every row is copied into memory, so changes
            ' made by others never show and every recordset can be updated, unlike ADO, where a
            ' dynamic cursor sees such changes and the default read-only lock rejects updates.
            Using cmd As New SqliteCommand(JetToSqlite(sql), Conn.Db), r = cmd.ExecuteReader()
                Dim st = r.GetSchemaTable()
                For i = 0 To r.FieldCount - 1
                    Names.Add(r.GetName(i))
                    Tables.Add(st.Rows(i)("BaseTableName").ToString())
                    Cols.Add(st.Rows(i)("BaseColumnName").ToString())
                    Keys.Add(True.Equals(st.Rows(i)("IsKey")))
                    AutoInc.Add(r.GetDataTypeName(i).ToUpperInvariant().StartsWith("COUNTER") OrElse True.Equals(st.Rows(i)("IsAutoIncrement")))
                Next
                While r.Read()
                    Dim v(r.FieldCount - 1) As Object
                    r.GetValues(v)
                    Rows.Add(v)
                    Orig.Add(DirectCast(v.Clone(), Object()))
                End While
            End Using
            Filter = ""
        End Sub

        Public Sub Close()
            ' Closing a recordset that is not open just clears it quietly here, whereas ADO raises
            ' an error for an operation on a closed object.
            NewRow = -1
            Names.Clear() : Tables.Clear() : Cols.Clear() : AutoInc.Clear() : Keys.Clear() : Rows.Clear() : Orig.Clear() : View.Clear() : Changed.Clear()
        End Sub

        Public ReadOnly Property Fields As New Fields(Me)

        Public ReadOnly Property EOF As Boolean
            Get
                Return Pos >= View.Count
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                ' The count of visible rows is always known here, unlike ADO, which can report -1
                ' for some cursor types.
                Return View.Count
            End Get
        End Property

        Public Sub MoveFirst()
            If View.Count = 0 Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Go(0)
        End Sub

        Public Sub MoveNext()
            Current()
            Go(Pos + 1)
        End Sub

        ''' <summary>Moving off a record with unsaved changes saves it first.</summary>
        Private Sub Go(p As Integer)
            If Changed.Count > 0 Then Update()
            Pos = p
        End Sub

        Friend Function Current() As Object()
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Return Rows(View(Pos))
        End Function

        ''' <summary>Starts a new, empty record; Update inserts it.</summary>
        Public Sub AddNew()
            ' AddNew takes no FieldList or Values arguments here, unlike ADO, where both are
            ' optional.
            If Changed.Count > 0 Then Update()
            Dim v = Enumerable.Repeat(Of Object)(DBNull.Value, Names.Count).ToArray()
            Rows.Add(v)
            Orig.Add(DirectCast(v.Clone(), Object()))
            NewRow = Rows.Count - 1
            View.Add(NewRow)
            Pos = View.Count - 1
        End Sub

        ''' <summary>
        ''' Writes the changed fields back to their tables, finding the row by the values its primary key
        ''' columns (or, without them, all its columns) had when read. A record from AddNew is inserted,
        ''' a counter left empty numbered Jet-style (highest + 1), and the stored row read back.
        ''' </summary>
        Public Sub Update()
            ' Update takes no Fields or Values arguments, unlike ADO's optional pair.
            Dim row = Current(), n = View(Pos)
            If Changed.Count = 0 Then Return
            For Each tbl In Changed.Select(Function(i) Tables(i)).Distinct().ToList()
                If tbl = "" Then Throw New InvalidOperationException("Field cannot be updated.")
                Dim mine = Enumerable.Range(0, Names.Count).Where(Function(i) Tables(i) = tbl).ToList()
                Dim args As New List(Of Object), targets As New List(Of String), vals As New List(Of String)
                If n = NewRow Then
                    For Each i In mine.Where(Function(c) Changed.Contains(c) OrElse AutoInc(c))
                        targets.Add("[" & Cols(i) & "]")
                        If Changed.Contains(i) Then
                            vals.Add("@p" & args.Count)
                            args.Add(row(i))
                        Else
                            vals.Add("(SELECT IFNULL(MAX([" & Cols(i) & "]), 0) + 1 FROM [" & tbl & "])")
                        End If
                    Next
                    Conn.Query("INSERT INTO [" & tbl & "] (" & String.Join(", ", targets) & ") VALUES (" & String.Join(", ", vals) & ")", args.ToArray())
                    Dim back = Conn.Query("SELECT " & String.Join(", ", mine.Select(Function(i) "[" & Cols(i) & "]")) & " FROM [" & tbl & "] WHERE rowid = last_insert_rowid()")(0)
                    For j = 0 To mine.Count - 1
                        row(mine(j)) = back(j)
                    Next
                Else
                    Dim byKey = mine.Where(Function(i) Keys(i)).ToList()
                    If byKey.Count = 0 Then byKey = mine
                    For Each i In Changed.Where(Function(c) Tables(c) = tbl)
                        vals.Add("[" & Cols(i) & "] = @p" & args.Count)
                        args.Add(row(i))
                    Next
                    For Each i In byKey
                        targets.Add("[" & Cols(i) & "] IS @p" & args.Count)
                        args.Add(Orig(n)(i))
                    Next
                    Conn.Query("UPDATE [" & tbl & "] SET " & String.Join(", ", vals) & " WHERE " & String.Join(" AND ", targets), args.ToArray())
                End If
            Next
            NewRow = -1
            Orig(n) = DirectCast(row.Clone(), Object())
            Changed.Clear()
        End Sub

        ''' <summary>Moves to the first record from the current one on that meets Criteria, or to EOF.</summary>
        Public Sub Find(Criteria As String, Optional SkipRecords As Integer = 0, Optional SearchDirection As SearchDirectionEnum = SearchDirectionEnum.adSearchForward)
            ' SearchDirection is ignored and the search only moves forward, unlike ADO, which
            ' searches backward with adSearchBackward.
            Dim p = Pos + SkipRecords
            While p < View.Count AndAlso Not Matches(Criteria, Rows(View(p)))
                p += 1
            End While
            Go(p)
        End Sub

        ''' <summary>An ADO filter such as "A='x' and B = True and C <> """; "" shows every record.</summary>
        Public Property Filter As Object
            Get
                Return _Filter
            End Get
            Set(value As Object)
                _Filter = value
                View = Enumerable.Range(0, Rows.Count).Where(Function(i) CStr(value) = "" OrElse Matches(CStr(value), Rows(i))).ToList()
                Pos = 0
            End Set
        End Property

        Private Function Matches(expr As String, row As Object()) As Boolean
            ' Only = and <> comparisons joined by and are understood, unlike ADO filters, which
            ' also allow <, >, <=, >=, LIKE and or.
            For Each m As Match In Regex.Matches(expr, "\[?(\w+)\]?\s*(=|<>)\s*('(?:[^']|'')*'|""(?:[^""]|"""")*""|[^\s]+)")
                Dim lit = m.Groups(3).Value, v = row(Fields(m.Groups(1).Value).Index)
                Dim want As Object = lit
                If lit.StartsWith("'") OrElse lit.StartsWith("""") Then
                    want = lit.Substring(1, lit.Length - 2).Replace(lit(0) & lit(0), lit(0))
                ElseIf lit.Equals("True", StringComparison.OrdinalIgnoreCase) OrElse lit.Equals("False", StringComparison.OrdinalIgnoreCase) Then
                    want = CBool(lit)
                Else
                    want = Val(lit)
                End If
                Dim eq = Not IsDBNull(v) AndAlso CompilerServices.Operators.ConditionalCompareObjectEqual(v, want, True)
                If eq <> (m.Groups(2).Value = "=") Then Return False
            Next
            Return True
        End Function

        ''' <summary>
        ''' Jet SQL to SQLite: "..." strings become '...', the keyword Index used as a column name is
        ''' bracketed, and Jet's booleans (True = -1) hold: "= True" becomes "<> 0", True -1, False 0.
        ''' </summary>
        Friend Shared Function JetToSqlite(sql As String) As String
            Return Regex.Replace(sql, "\[[^\]]*\]|'(?:[^']|'')*'|""(?:[^""]|"""")*""|(?<![<>!])=\s*(?:True|False)\b|\b(?:Index|True|False)\b", AddressOf JetToken, RegexOptions.IgnoreCase)
        End Function

        Private Shared Function JetToken(m As Match) As String
            Dim t = m.Value, u = t.ToUpperInvariant()
            If t.StartsWith("""") Then Return "'" & t.Substring(1, t.Length - 2).Replace("""""", """").Replace("'", "''") & "'"
            If t.StartsWith("[") OrElse t.StartsWith("'") Then Return t
            If t.StartsWith("=") Then Return If(u.EndsWith("TRUE"), "<> 0", "= 0")
            If u = "TRUE" Then Return "-1"
            If u = "FALSE" Then Return "0"
            Return "[" & t & "]"
        End Function
    End Class

    Public Class RecordsetClass
        Inherits Recordset
    End Class

    Public Class Fields
        Private ReadOnly rs As Recordset

        Friend Sub New(owner As Recordset)
            rs = owner
        End Sub

        ''' <summary>By name (any case) or by position.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Dim i As Integer
                If TypeOf Index Is String Then
                    i = rs.Names.FindIndex(Function(n) n.Equals(CStr(Index), StringComparison.OrdinalIgnoreCase))
                Else
                    i = CInt(Index)
                End If
                If i < 0 OrElse i >= rs.Names.Count Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
                Return New Field(rs, i)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return rs.Names.Count
            End Get
        End Property
    End Class

    Public Class Field
        Private ReadOnly rs As Recordset
        Friend ReadOnly Index As Integer

        Friend Sub New(owner As Recordset, i As Integer)
            rs = owner
            Index = i
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return rs.Names(Index)
            End Get
        End Property

        Public Property Value As Object
            Get
                Return rs.Current()(Index)
            End Get
            Set(v As Object)
                rs.Current()(Index) = If(v, DBNull.Value)
                rs.Changed.Add(Index)
            End Set
        End Property

        ''' <summary>Only ISAUTOINCREMENT: true for a COUNTER column or an INTEGER PRIMARY KEY AUTOINCREMENT one.</summary>
        Public ReadOnly Property Properties(Name As String) As [Property]
            Get
                If Not Name.Equals("ISAUTOINCREMENT", StringComparison.OrdinalIgnoreCase) Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
                Return New [Property] With {.Value = rs.AutoInc(Index)}
            End Get
        End Property
    End Class

    Public Class [Property]
        Public Property Value As Object
    End Class
End Namespace

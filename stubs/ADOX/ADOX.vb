' Stand-in for the ADOX COM library (ADO Extensions catalog over Jet): lists the tables and columns of an SQLite ".mdb".

Namespace ADOX
    Public Class Catalog
        Private _ActiveConnection As Object

        ''' <summary>Setting an open ADODB.Connection reads the tables, sorted by name, and their columns in definition order.</summary>
        Public Property ActiveConnection As Object
            Get
                Return _ActiveConnection
            End Get
            Set(value As Object)
                _ActiveConnection = value
                Dim cn As Connection = value
                Tables.Clear()
                For Each t In cn.Query("SELECT name, type FROM sqlite_master WHERE type IN ('table','view') ORDER BY name COLLATE NOCASE")
                    Dim tbl As New Table With {.Name = t(0), .Type = If(CStr(t(0)).StartsWith("sqlite_"), "SYSTEM TABLE", CStr(t(1)).ToUpperInvariant())}
                    For Each c In cn.Query("PRAGMA table_info(" & Connection.Lit(t(0)) & ")")
                        tbl.Columns.Add(New Column(c(1), c(2)))
                    Next
                    Tables.Add(tbl)
                Next
            End Set
        End Property

        Public ReadOnly Property Tables As New Tables
    End Class

    ''' <summary>Items by position or by name (any case).</summary>
    Public Class NamedList(Of T As Named)
        Inherits List(Of T)

        Default Public Overloads ReadOnly Property Item(Index As Object) As T
            Get
                ' A name that no table or column has gives Nothing in this stub, while ADOX raises
                ' an error for an item not in the collection.
                If TypeOf Index Is String Then Return Find(Function(x) x.Name.Equals(CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return MyBase.Item(CInt(Index))
            End Get
        End Property
    End Class

    Public MustInherit Class Named
        Public Property Name As String
    End Class

    Public Class Tables
        Inherits NamedList(Of Table)
    End Class

    Public Class Columns
        Inherits NamedList(Of Column)
    End Class

    Public Class Table
        Inherits Named
        Public Property Type As String
        Public ReadOnly Property Columns As New Columns
    End Class

    Public Class Column
        Inherits Named
        Public ReadOnly Property Type As DataTypeEnum
        Public ReadOnly Property DefinedSize As Integer

        ''' <summary>Maps the Jet type name the column was declared with, e.g. TEXT(50), to its ADO type and size.</summary>
        Friend Sub New(name As String, decl As String)
            Me.Name = name
            Dim m = Regex.Match(decl.ToUpperInvariant(), "^\s*(\w*)\s*(?:\(\s*(\d+))?")
            Dim size = If(m.Groups(2).Success, CInt(m.Groups(2).Value), 255)
            ' Any other declared type name leaves Type and DefinedSize at 0 in this stub, where
            ' ADOX gives each Jet type its own ADO type.
            Select Case m.Groups(1).Value
                Case "TEXT" : _Type = DataTypeEnum.adVarWChar : _DefinedSize = size
                Case "MEMO" : _Type = DataTypeEnum.adLongVarWChar
                Case "YESNO" : _Type = DataTypeEnum.adBoolean : _DefinedSize = 2
                Case "COUNTER", "LONG", "INTEGER" : _Type = DataTypeEnum.adInteger : _DefinedSize = 4
                Case "BYTE" : _Type = DataTypeEnum.adUnsignedTinyInt : _DefinedSize = 1
                Case "DOUBLE" : _Type = DataTypeEnum.adDouble : _DefinedSize = 8
                Case "CURRENCY" : _Type = DataTypeEnum.adCurrency : _DefinedSize = 8
                Case "DATETIME" : _Type = DataTypeEnum.adDate : _DefinedSize = 8
            End Select
        End Sub
    End Class
End Namespace

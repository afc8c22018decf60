'Stand-in for ADO (ADODB) over the Jet engine, which this machine does not have.
'It hands the program's SQL on to SQLite through Mono.Data.Sqlite, with only the members the program calls.

Namespace ADODB
    Public Enum CursorTypeEnum
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockReadOnly = 1
        adLockOptimistic = 3
    End Enum

    Public Class Connection
        Friend dcnSqlite As SqliteConnection

        Public Sub Open(ConnectionString As String)
            dcnSqlite = New SqliteConnection(ConnectionString)
            dcnSqlite.Open()
        End Sub
    End Class

    Public Class Recordset
        Private dcnOwner As Connection
        Private strTable As String
        Private strColumns() As String
        Private lstRows As List(Of Object())
        'each row as it stands in the table; Nothing for a row added but not yet written
        Private lstStored As List(Of Object())
        Private intRow As Integer

        'a SELECT reads its rows; any other statement is executed and leaves the recordset closed
        Public Sub Open(Source As String, ActiveConnection As Connection, CursorType As CursorTypeEnum, LockType As LockTypeEnum)
            ' CursorType and LockType are never read here, so a recordset opened read-only can
            ' still be changed and written back by Update. ADO refuses updates under
            ' adLockReadOnly.
            Dim cmd As New SqliteCommand(Nothing, ActiveConnection.dcnSqlite)
            'Jet's date literals #...# become parameters; quoted strings are left alone
            cmd.CommandText = Regex.Replace(Source, "'(?:[^']|'')*'|#([^#']+)#",
                Function(m As Match)
                    If Not m.Groups(1).Success Then Return m.Value
                    cmd.Parameters.AddWithValue("@d" & cmd.Parameters.Count, StoredValue(CDate(m.Groups(1).Value)))
                    Return "@d" & (cmd.Parameters.Count - 1)
                End Function)
            If Not Source.TrimStart().StartsWith("select", StringComparison.OrdinalIgnoreCase) Then
                cmd.ExecuteNonQuery()
                Exit Sub
            End If
            dcnOwner = ActiveConnection
            strTable = Regex.Match(Source, "\bfrom\s+(\w+)", RegexOptions.IgnoreCase).Groups(1).Value
            lstRows = New List(Of Object())
            lstStored = New List(Of Object())
            Using rdr As SqliteDataReader = cmd.ExecuteReader()
                ReDim strColumns(rdr.FieldCount - 1)
                For intNo As Integer = 0 To rdr.FieldCount - 1
                    strColumns(intNo) = rdr.GetName(intNo)
                Next
                While rdr.Read()
                    Dim objRow(rdr.FieldCount - 1) As Object
                    rdr.GetValues(objRow)
                    lstRows.Add(objRow)
                    lstStored.Add(objRow.Clone())
                End While
            End Using
            intRow = 0
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                Return intRow >= lstRows.Count
            End Get
        End Property

        Public Sub MoveFirst()
            intRow = 0
        End Sub

        Public Sub MoveNext()
            intRow += 1
        End Sub

        Public ReadOnly Property Fields(Name As String) As Field
            Get
                ' In this stub a field name that is not among the columns gives index -1, so the
                ' error only comes when Value is read or set. ADO raises it as soon as the missing
                ' field is looked up.
                Return New Field(lstRows(intRow), Array.IndexOf(strColumns, Name))
            End Get
        End Property

        Public Sub AddNew()
            Dim objRow(strColumns.Length - 1) As Object
            For intNo As Integer = 0 To objRow.Length - 1
                objRow(intNo) = DBNull.Value
            Next
            lstRows.Add(objRow)
            lstStored.Add(Nothing)
            intRow = lstRows.Count - 1
        End Sub

        'inserts the new row, or writes the changed fields of the current row back to its table
        Public Sub Update()
            Dim objRow() As Object = lstRows(intRow)
            Dim objStored() As Object = lstStored(intRow)
            Dim cmd As New SqliteCommand(Nothing, dcnOwner.dcnSqlite)
            Dim lstChanged As New List(Of Integer)
            Dim lstWhere As New List(Of String)
            For intNo As Integer = 0 To strColumns.Length - 1
                If objStored Is Nothing Then
                    If Not IsDBNull(objRow(intNo)) Then lstChanged.Add(intNo)
                Else
                    If Not Equals(StoredValue(objStored(intNo)), StoredValue(objRow(intNo))) Then lstChanged.Add(intNo)
                    lstWhere.Add("[" & strColumns(intNo) & "] IS @o" & intNo)
                    cmd.Parameters.AddWithValue("@o" & intNo, StoredValue(objStored(intNo)))
                End If
            Next
            If lstChanged.Count = 0 Then Exit Sub
            For Each intNo As Integer In lstChanged
                cmd.Parameters.AddWithValue("@v" & intNo, StoredValue(objRow(intNo)))
            Next
            If objStored Is Nothing Then
                cmd.CommandText = "INSERT INTO [" & strTable & "] (" & String.Join(", ", lstChanged.ConvertAll(Function(i) "[" & strColumns(i) & "]")) &
                    ") VALUES (" & String.Join(", ", lstChanged.ConvertAll(Function(i) "@v" & i)) & ")"
            Else
                cmd.CommandText = "UPDATE [" & strTable & "] SET " & String.Join(", ", lstChanged.ConvertAll(Function(i) "[" & strColumns(i) & "] = @v" & i)) &
                    " WHERE rowid = (SELECT rowid FROM [" & strTable & "] WHERE " & String.Join(" AND ", lstWhere) & " LIMIT 1)"
            End If
            cmd.ExecuteNonQuery()
            lstStored(intRow) = objRow.Clone()
        End Sub

        Public Sub Close()
            lstRows = Nothing
            lstStored = Nothing
        End Sub

        'dates are stored to the second, in one text form
        Private Shared Function StoredValue(objValue As Object) As Object
            If TypeOf objValue Is Date Then Return CDate(objValue).ToString("yyyy-MM-dd HH:mm:ss")
            Return objValue
        End Function
    End Class

    Public Class RecordsetClass
        Inherits Recordset
    End Class

    Public Class Field
        Private objRow() As Object
        Private intColumn As Integer

        Friend Sub New(Row() As Object, Column As Integer)
            objRow = Row
            intColumn = Column
        End Sub

        Public Property Value As Object
            Get
                Return objRow(intColumn)
            End Get
            Set(NewValue As Object)
                objRow(intColumn) = NewValue
            End Set
        End Property
    End Class
End Namespace

' Stand-in for SQLOLEDB's data reader (part of the SqlOleDb stand-in over MariaDB): hands on to
' MySqlConnector's reader, which gives BOOLEAN columns as Boolean and DECIMAL ones as Decimal, as
' SQL Server's bit and money come. Closing it frees the connection for the next command.
' SQL Server keeps a bit a bit through isnull(flag,0); MariaDB's ifnull gives a number. So a
' computed integer column named like a BOOLEAN column of a table the query reads is read as
' Boolean.
Imports System.Data.Common
Imports MySqlConnector

Public Class OleDbDataReader
    Inherits DbDataReader

    Private ReadOnly inner As MySqlDataReader
    Private ReadOnly conn As OleDbConnection
    Private ReadOnly closeConnection As Boolean
    ' True once Read has found no more rows.
    Friend Ended As Boolean

    Private bits() As Boolean

    Private ReadOnly tables As New List(Of String)

    Friend Sub New(ByVal reader As MySqlDataReader, ByVal connection As OleDbConnection, ByVal closeConnection As Boolean, ByVal sql As String)
        inner = reader
        conn = connection
        Me.closeConnection = closeConnection
        For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(sql, "\b(?:from|join)\s+`?([\w.]+)", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            tables.Add(m.Groups(1).Value.Split("."c).Last().ToLower())
        Next
        findBits()
    End Sub

    Private Sub findBits()
        ReDim bits(inner.FieldCount - 1)
        Dim names As New List(Of String)
        For Each col In inner.GetColumnSchema()
            If col.ColumnOrdinal.HasValue AndAlso String.IsNullOrEmpty(col.BaseTableName) AndAlso _
               (col.DataType Is GetType(Integer) OrElse col.DataType Is GetType(Long) OrElse col.DataType Is GetType(SByte) OrElse col.DataType Is GetType(Short)) Then
                names.Add(col.ColumnName)
            End If
        Next
        If names.Count = 0 OrElse conn.Catalog = "" OrElse tables.Count = 0 Then Return
        Using mc As New MySqlConnection(conn.Settings.ConnectionString)
            mc.Open()
            Dim cmd As New MySqlCommand("select distinct lower(column_name) from information_schema.columns where table_schema=@db and column_type='tinyint(1)' and lower(table_name) in (" & _
                                        String.Join(",", tables.Select(Function(t, k) "@t" & k)) & ")", mc)
            cmd.Parameters.AddWithValue("@db", conn.Catalog)
            For k As Integer = 0 To tables.Count - 1
                cmd.Parameters.AddWithValue("@t" & k, tables(k))
            Next
            Dim boolNames As New HashSet(Of String)
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    boolNames.Add(rd.GetString(0))
                End While
            End Using
            For i As Integer = 0 To inner.FieldCount - 1
                bits(i) = names.Contains(inner.GetName(i)) AndAlso boolNames.Contains(inner.GetName(i).ToLower)
            Next
        End Using
    End Sub

    Private Function bitValue(ByVal ordinal As Integer, ByVal value As Object) As Object
        If bits(ordinal) AndAlso Not TypeOf value Is DBNull Then Return Convert.ToInt64(value) <> 0
        Return value
    End Function

    Public Overrides Function Read() As Boolean
        Dim found As Boolean = inner.Read()
        Ended = Not found
        Return found
    End Function

    Public Overrides Function NextResult() As Boolean
        Dim found As Boolean = inner.NextResult()
        Ended = Not found
        If found Then findBits()
        Return found
    End Function

    Public Overrides Sub Close()
        If inner.IsClosed Then Return
        inner.Close()
        If conn.ActiveReader Is Me Then conn.ActiveReader = Nothing
        If closeConnection Then conn.Close()
    End Sub

    Public Overrides ReadOnly Property IsClosed As Boolean
        Get
            Return inner.IsClosed
        End Get
    End Property

    Public Overrides ReadOnly Property HasRows As Boolean
        Get
            Return inner.HasRows
        End Get
    End Property

    Public Overrides ReadOnly Property FieldCount As Integer
        Get
            Return inner.FieldCount
        End Get
    End Property

    Public Overrides ReadOnly Property RecordsAffected As Integer
        Get
            Return inner.RecordsAffected
        End Get
    End Property

    ''' <summary>
    ''' Always 0 here, while System.Data.OleDb's Depth gives the nesting level of the current row.
    ''' </summary>
    Public Overrides ReadOnly Property Depth As Integer
        Get
            Return 0
        End Get
    End Property

    Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
        Get
            Return GetValue(ordinal)
        End Get
    End Property

    Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
        Get
            Return GetValue(inner.GetOrdinal(name))
        End Get
    End Property

    Public Overrides Function GetSchemaTable() As DataTable
        Return inner.GetSchemaTable()
    End Function

    Public Overrides Function GetName(ByVal ordinal As Integer) As String
        Return inner.GetName(ordinal)
    End Function

    Public Overrides Function GetOrdinal(ByVal name As String) As Integer
        Return inner.GetOrdinal(name)
    End Function

    ''' <summary>
    ''' Gives MySqlConnector's name for the column's MariaDB type, not the DBTYPE_ name
    ''' System.Data.OleDb gives (DBTYPE_I4 for an integer).
    ''' </summary>
    Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
        Return inner.GetDataTypeName(ordinal)
    End Function

    Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
        If bits(ordinal) Then Return GetType(Boolean)
        Return inner.GetFieldType(ordinal)
    End Function

    Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
        Return bitValue(ordinal, inner.GetValue(ordinal))
    End Function

    Public Overrides Function GetValues(ByVal values As Object()) As Integer
        Dim n As Integer = inner.GetValues(values)
        For i As Integer = 0 To n - 1
            values(i) = bitValue(i, values(i))
        Next
        Return n
    End Function

    Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
        Return inner.IsDBNull(ordinal)
    End Function

    Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
        Return inner.GetBoolean(ordinal)
    End Function

    Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
        Return inner.GetByte(ordinal)
    End Function

    Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Byte(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
        Return inner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
    End Function

    Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
        Return inner.GetChar(ordinal)
    End Function

    Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Char(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
        Return inner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
    End Function

    Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
        Return inner.GetDateTime(ordinal)
    End Function

    Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
        Return inner.GetDecimal(ordinal)
    End Function

    Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
        Return inner.GetDouble(ordinal)
    End Function

    Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
        Return inner.GetFloat(ordinal)
    End Function

    Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
        Return inner.GetGuid(ordinal)
    End Function

    Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
        Return inner.GetInt16(ordinal)
    End Function

    Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
        Return inner.GetInt32(ordinal)
    End Function

    Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
        Return inner.GetInt64(ordinal)
    End Function

    Public Overrides Function GetString(ByVal ordinal As Integer) As String
        Return inner.GetString(ordinal)
    End Function

    Public Overrides Function GetEnumerator() As IEnumerator
        Return New DbEnumerator(Me)
    End Function
End Class

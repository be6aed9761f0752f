' Stand-in for SQLOLEDB's data reader (part of the SqlOleDb stand-in over MariaDB): hands on to
' MySqlConnector's reader, which gives BOOLEAN columns as Boolean and DECIMAL ones as Decimal, as
' SQL Server's bit and money come. Closing it frees the connection for the next command.
Imports System.Data.Common
Imports MySqlConnector

Public Class OleDbDataReader
    Inherits DbDataReader

    Private ReadOnly inner As MySqlDataReader
    Private ReadOnly conn As OleDbConnection
    Private ReadOnly closeConnection As Boolean
    ' True once Read has found no more rows.
    Friend Ended As Boolean

    Friend Sub New(ByVal reader As MySqlDataReader, ByVal connection As OleDbConnection, ByVal closeConnection As Boolean)
        inner = reader
        conn = connection
        Me.closeConnection = closeConnection
    End Sub

    Public Overrides Function Read() As Boolean
        Dim found As Boolean = inner.Read()
        Ended = Not found
        Return found
    End Function

    Public Overrides Function NextResult() As Boolean
        Dim found As Boolean = inner.NextResult()
        Ended = Not found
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

    Public Overrides ReadOnly Property Depth As Integer
        Get
            Return 0
        End Get
    End Property

    Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
        Get
            Return inner.GetValue(ordinal)
        End Get
    End Property

    Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
        Get
            Return inner.GetValue(inner.GetOrdinal(name))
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

    Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
        Return inner.GetDataTypeName(ordinal)
    End Function

    Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
        Return inner.GetFieldType(ordinal)
    End Function

    Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
        Return inner.GetValue(ordinal)
    End Function

    Public Overrides Function GetValues(ByVal values As Object()) As Integer
        Return inner.GetValues(values)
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

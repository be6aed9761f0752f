' Stand-in for SQLOLEDB's data adapter and command builder (part of the SqlOleDb stand-in over
' MariaDB). DbDataAdapter does Fill and Update through the OleDbCommands; the builder writes the
' INSERT, UPDATE and DELETE of a one-table select with "?" marks, as OLE DB's does.
Imports System.Data.Common

Public Class OleDbDataAdapter
    Inherits DbDataAdapter

    ' The command builder that supplies the commands the adapter lacks.
    Friend Builder As OleDbCommandBuilder

    Public Sub New()
    End Sub

    Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
        SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
    End Sub

    Public Shadows Property SelectCommand As OleDbCommand
        Get
            Return CType(MyBase.SelectCommand, OleDbCommand)
        End Get
        Set(ByVal value As OleDbCommand)
            MyBase.SelectCommand = value
        End Set
    End Property

    Public Shadows Property InsertCommand As OleDbCommand
        Get
            Return CType(MyBase.InsertCommand, OleDbCommand)
        End Get
        Set(ByVal value As OleDbCommand)
            MyBase.InsertCommand = value
        End Set
    End Property

    Public Shadows Property UpdateCommand As OleDbCommand
        Get
            Return CType(MyBase.UpdateCommand, OleDbCommand)
        End Get
        Set(ByVal value As OleDbCommand)
            MyBase.UpdateCommand = value
        End Set
    End Property

    Public Shadows Property DeleteCommand As OleDbCommand
        Get
            Return CType(MyBase.DeleteCommand, OleDbCommand)
        End Get
        Set(ByVal value As OleDbCommand)
            MyBase.DeleteCommand = value
        End Set
    End Property

    Protected Overrides Sub OnRowUpdating(ByVal value As RowUpdatingEventArgs)
        If Builder IsNot Nothing Then Builder.Supply(value)
        MyBase.OnRowUpdating(value)
    End Sub
End Class

Public Class OleDbCommandBuilder
    Inherits DbCommandBuilder

    Public Sub New(ByVal adapter As OleDbDataAdapter)
        QuotePrefix = "`"
        QuoteSuffix = "`"
        DataAdapter = adapter
    End Sub

    Friend Sub Supply(ByVal e As RowUpdatingEventArgs)
        RowUpdatingHandler(e)
    End Sub

    Protected Overrides Sub SetRowUpdatingHandler(ByVal adapter As DbDataAdapter)
        Dim a As OleDbDataAdapter = CType(adapter, OleDbDataAdapter)
        a.Builder = If(a.Builder Is Me, Nothing, Me)
    End Sub

    ''' <summary>
    ''' Empty here, so the builder's parameters keep no OleDbType and their values go out
    ''' unconverted; System.Data.OleDb's builder sets each one's type, precision and scale from the
    ''' select's schema.
    ''' </summary>
    Protected Overrides Sub ApplyParameterInfo(ByVal parameter As DbParameter, ByVal row As DataRow, ByVal statementType As StatementType, ByVal whereClause As Boolean)
    End Sub

    Protected Overrides Function GetParameterName(ByVal parameterOrdinal As Integer) As String
        Return "p" & parameterOrdinal
    End Function

    Protected Overrides Function GetParameterName(ByVal parameterName As String) As String
        Return parameterName
    End Function

    Protected Overrides Function GetParameterPlaceholder(ByVal parameterOrdinal As Integer) As String
        Return "?"
    End Function
End Class

' Stand-in for SQLOLEDB's command (part of the SqlOleDb stand-in over MariaDB). A text command is
' turned into MariaDB's dialect (TSql.vb) and run with its "?" parameters bound in order; a
' stored-procedure command becomes CALL name(...); run to its end (ExecuteNonQuery) its output
' parameters get the values the procedure left.
Imports System.Data.Common
Imports MySqlConnector

Public Class OleDbCommand
    Inherits DbCommand

    Private conn As OleDbConnection
    Private ReadOnly params As New OleDbParameterCollection

    Public Overrides Property CommandText As String = ""
    Public Overrides Property CommandTimeout As Integer = 30
    Public Overrides Property CommandType As CommandType = CommandType.Text
    Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
    Public Overrides Property DesignTimeVisible As Boolean = True
    Protected Overrides Property DbTransaction As DbTransaction

    Public Sub New()
    End Sub

    Public Sub New(ByVal cmdText As String)
        CommandText = cmdText
    End Sub

    Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
        CommandText = cmdText
        conn = connection
    End Sub

    Public Shadows Property Connection As OleDbConnection
        Get
            Return conn
        End Get
        Set(ByVal value As OleDbConnection)
            conn = value
        End Set
    End Property

    Protected Overrides Property DbConnection As DbConnection
        Get
            Return conn
        End Get
        Set(ByVal value As DbConnection)
            conn = CType(value, OleDbConnection)
        End Set
    End Property

    Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
        Get
            Return params
        End Get
    End Property

    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return params
        End Get
    End Property

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return New OleDbParameter()
    End Function

    ''' <summary>
    ''' Cancel does nothing in this stub, unlike System.Data.OleDb, whose Cancel tries to stop the
    ''' command while it runs.
    ''' </summary>
    Public Overrides Sub Cancel()
    End Sub

    ''' <summary>
    ''' Prepare does nothing here, not even the check System.Data.OleDb makes, which throws when the
    ''' connection is unset or not open.
    ''' </summary>
    Public Overrides Sub Prepare()
    End Sub

    Public Overrides Function ExecuteNonQuery() As Integer
        Dim affected As Integer = -1
        Run(CommandBehavior.Default, False, affected)
        Return affected
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Using r As DbDataReader = ExecuteDbDataReader(CommandBehavior.Default)
            If r.FieldCount > 0 AndAlso r.Read() Then Return r.GetValue(0)
        End Using
        Return Nothing
    End Function

    Public Shadows Function ExecuteReader() As OleDbDataReader
        Return ExecuteReader(CommandBehavior.Default)
    End Function

    Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
        Return CType(ExecuteDbDataReader(behavior), OleDbDataReader)
    End Function

    Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
        Return Run(behavior, True, 0)
    End Function

    ' Runs the command: as a reader over the last batch when asReader, else to its end, counting
    ' the rows changed in affected (-1 when none was).
    Private Function Run(ByVal behavior As CommandBehavior, ByVal asReader As Boolean, ByRef affected As Integer) As OleDbDataReader
        If conn Is Nothing Then Throw New InvalidOperationException("The command has no connection.")
        If conn.State <> ConnectionState.Open Then Throw New InvalidOperationException("The connection is not open.")
        Dim implicit As Boolean
        Dim session As MySqlConnection = conn.Session(implicit)
        Dim keep As Boolean = False
        Try
            Dim chunks As New List(Of String)
            If CommandType = CommandType.StoredProcedure Then
                chunks.Add(CallText())
            Else
                For Each batch As String In TSql.Batches(CommandText)
                    chunks.AddRange(TSql.Translate(batch))
                Next
            End If
            For i As Integer = 0 To chunks.Count - 1
                Dim last As Boolean = (i = chunks.Count - 1)
                If TSql.IsSpecial(chunks(i)) Then
                    TSql.RunSpecial(chunks(i), conn, session)
                    If Not (last AndAlso asReader) Then Continue For
                    chunks(i) = "DO 0"
                End If
                Dim mc As MySqlCommand = ToMySql(chunks(i), session)
                ' When the last chunk runs as a reader, output parameters are never filled here,
                ' whereas System.Data.OleDb sets them once that reader is closed.
                If last AndAlso asReader Then
                    Dim reader As New OleDbDataReader(mc.ExecuteReader(If(implicit, behavior Or CommandBehavior.CloseConnection, behavior And Not CommandBehavior.CloseConnection)), conn, (behavior And CommandBehavior.CloseConnection) <> 0, mc.CommandText)
                    If Not implicit Then conn.ActiveReader = reader
                    keep = implicit
                    Return reader
                End If
                Using r As MySqlDataReader = mc.ExecuteReader()
                    Dim row As Object() = Nothing
                    Do
                        row = Nothing
                        If r.FieldCount > 0 AndAlso r.Read() Then
                            row = New Object(r.FieldCount - 1) {}
                            r.GetValues(row)
                        End If
                    Loop While r.NextResult()
                    If r.RecordsAffected >= 0 Then affected = Math.Max(affected, 0) + r.RecordsAffected
                    If CommandType = CommandType.StoredProcedure Then ReadOutputs(row)
                End Using
            Next
            Return Nothing
        Finally
            If implicit AndAlso Not keep Then session.Close()
        End Try
    End Function

    ' The MariaDB command for one chunk. A text command binds its parameters in order to the "?"
    ' marks (unnamed MySqlParameters); a CALL binds them as @p0, @p1, ...
    Private Function ToMySql(ByVal sql As String, ByVal session As MySqlConnection) As MySqlCommand
        Dim mc As New MySqlCommand(sql, session)
        mc.CommandTimeout = CommandTimeout
        For i As Integer = 0 To params.Count - 1
            Dim p As OleDbParameter = params(i)
            ' A ReturnValue parameter is neither sent nor ever given a value in this stub, while
            ' System.Data.OleDb puts a stored procedure's return code into it.
            If p.Direction = ParameterDirection.ReturnValue OrElse p.Direction = ParameterDirection.Output Then Continue For
            Dim name As String = If(CommandType = CommandType.StoredProcedure, "@p" & i, "")
            mc.Parameters.Add(New MySqlParameter(name, p.SendValue()))
        Next
        Return mc
    End Function

    ' "CALL name(...)" for a stored-procedure command, its parameters in order. Output parameters
    ' go through user variables @_o0, @_o1, ... and a last SELECT returns them.
    Private Function CallText() As String
        Dim before As String = ""
        Dim args As New List(Of String)
        Dim outs As New List(Of String)
        For i As Integer = 0 To params.Count - 1
            Select Case params(i).Direction
                Case ParameterDirection.Input
                    args.Add("@p" & i)
                Case ParameterDirection.Output, ParameterDirection.InputOutput
                    before &= "SET @_o" & i & " = " & If(params(i).Direction = ParameterDirection.Output, "NULL", "@p" & i) & ";"
                    args.Add("@_o" & i)
                    outs.Add("@_o" & i)
            End Select
        Next
        Dim sql As String = before & "CALL " & CommandText.Trim() & "(" & String.Join(", ", args) & ")"
        If outs.Count > 0 Then sql &= ";SELECT " & String.Join(", ", outs)
        Return sql
    End Function

    ' Copies the last row of a CALL (the output variables) into the output parameters.
    Private Sub ReadOutputs(ByVal row As Object())
        Dim n As Integer = 0
        For Each p As OleDbParameter In params
            If p.Direction = ParameterDirection.Output OrElse p.Direction = ParameterDirection.InputOutput Then
                If row IsNot Nothing AndAlso n < row.Length Then p.Value = row(n)
                n += 1
            End If
        Next
    End Sub
End Class

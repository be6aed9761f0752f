' Stand-in for SQLOLEDB's parameters (part of the SqlOleDb stand-in over MariaDB): the types the
' code names, under the numbers OLE DB gives them, and the value each type sends.
Imports System.Data.Common

Public Enum OleDbType
    SmallInt = 2
    [Integer] = 3
    [Double] = 5
    Currency = 6
    [Boolean] = 11
    UnsignedTinyInt = 17
    BigInt = 20
    [Char] = 129
    WChar = 130
    Numeric = 131
    DBTimeStamp = 135
    VarChar = 200
    VarWChar = 202
    LongVarWChar = 203
End Enum

Public Class OleDbParameter
    Inherits DbParameter

    Private type As OleDbType = OleDbType.VarWChar
    ' False until a type is given: the value is then sent as it is.
    Private typeSet As Boolean
    Private paramValue As Object

    Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
    Public Overrides Property IsNullable As Boolean
    Public Overrides Property ParameterName As String = ""
    Public Overrides Property Size As Integer
    Public Overrides Property SourceColumn As String = ""
    Public Overrides Property SourceColumnNullMapping As Boolean
    Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
    Public Overrides Property Precision As Byte
    Public Overrides Property Scale As Byte

    Public Sub New()
    End Sub

    Public Sub New(ByVal name As String, ByVal dataType As OleDbType)
        ParameterName = name
        OleDbType = dataType
    End Sub

    Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer)
        Me.New(name, dataType)
        Me.Size = size
    End Sub

    Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal srcColumn As String)
        Me.New(name, dataType, size)
        SourceColumn = srcColumn
    End Sub

    Public Sub New(ByVal parameterName As String, ByVal dbType As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection, ByVal isNullable As Boolean, ByVal precision As Byte, ByVal scale As Byte, ByVal srcColumn As String, ByVal srcVersion As DataRowVersion, ByVal value As Object)
        Me.New(parameterName, dbType, size, srcColumn)
        Me.Direction = direction
        Me.IsNullable = isNullable
        Me.Precision = precision
        Me.Scale = scale
        SourceVersion = srcVersion
        Me.Value = value
    End Sub

    ''' <summary>
    ''' Reads VarWChar until set, whatever Value holds; System.Data.OleDb's infers the type from
    ''' Value when none was set (Integer for an Integer value).
    ''' </summary>
    Public Property OleDbType As OleDbType
        Get
            Return type
        End Get
        Set(ByVal value As OleDbType)
            type = value
            typeSet = True
        End Set
    End Property

    Public Overrides Property Value As Object
        Get
            Return paramValue
        End Get
        Set(ByVal value As Object)
            paramValue = value
        End Set
    End Property

    Public Overrides Property DbType As DbType
        Get
            Select Case type
                Case OleDbType.SmallInt : Return DbType.Int16
                Case OleDbType.Integer : Return DbType.Int32
                Case OleDbType.BigInt : Return DbType.Int64
                Case OleDbType.UnsignedTinyInt : Return DbType.Byte
                Case OleDbType.Double : Return DbType.Double
                Case OleDbType.Currency : Return DbType.Currency
                Case OleDbType.Numeric : Return DbType.Decimal
                Case OleDbType.Boolean : Return DbType.Boolean
                Case OleDbType.DBTimeStamp : Return DbType.DateTime
                Case OleDbType.Char : Return DbType.AnsiStringFixedLength
                Case OleDbType.VarChar : Return DbType.AnsiString
                Case OleDbType.WChar : Return DbType.StringFixedLength
                Case Else : Return DbType.String
            End Select
        End Get
        Set(ByVal value As DbType)
            Select Case value
                Case DbType.Int16 : OleDbType = OleDbType.SmallInt
                Case DbType.Int32 : OleDbType = OleDbType.Integer
                Case DbType.Int64 : OleDbType = OleDbType.BigInt
                Case DbType.Byte : OleDbType = OleDbType.UnsignedTinyInt
                Case DbType.Double : OleDbType = OleDbType.Double
                Case DbType.Currency : OleDbType = OleDbType.Currency
                Case DbType.Decimal : OleDbType = OleDbType.Numeric
                Case DbType.Boolean : OleDbType = OleDbType.Boolean
                Case DbType.DateTime : OleDbType = OleDbType.DBTimeStamp
                Case DbType.AnsiStringFixedLength : OleDbType = OleDbType.Char
                Case DbType.AnsiString : OleDbType = OleDbType.VarChar
                Case DbType.StringFixedLength : OleDbType = OleDbType.WChar
                ' Any other DbType, such as Guid, Single or Date, becomes VarWChar here, where
                ' System.Data.OleDb maps it to its own OleDbType (Guid, Single, DBDate).
                Case Else : OleDbType = OleDbType.VarWChar
            End Select
        End Set
    End Property

    Public Overrides Sub ResetDbType()
        type = OleDbType.VarWChar
        typeSet = False
    End Sub

    ' The value as the provider sends it: converted to the parameter's type, as OLE DB converts it.
    Friend Function SendValue() As Object
        Dim v As Object = paramValue
        If v Is Nothing OrElse v Is DBNull.Value Then Return DBNull.Value
        If Not typeSet Then Return v
        Select Case type
            Case OleDbType.SmallInt : Return Convert.ToInt16(v)
            Case OleDbType.Integer : Return Convert.ToInt32(v)
            Case OleDbType.BigInt : Return Convert.ToInt64(v)
            Case OleDbType.UnsignedTinyInt : Return Convert.ToByte(v)
            Case OleDbType.Double : Return Convert.ToDouble(v)
            Case OleDbType.Currency, OleDbType.Numeric : Return Convert.ToDecimal(v)
            Case OleDbType.Boolean : Return Convert.ToBoolean(v)
            Case OleDbType.DBTimeStamp : Return Convert.ToDateTime(v)
            Case Else : Return Convert.ToString(v)
        End Select
    End Function
End Class

Public Class OleDbParameterCollection
    Inherits DbParameterCollection

    Private ReadOnly items As New List(Of OleDbParameter)

    ''' <summary>
    ''' Neither a null parameter nor one already held by another collection is refused here, while
    ''' System.Data.OleDb throws for both.
    ''' </summary>
    Public Overloads Function Add(ByVal parameter As OleDbParameter) As OleDbParameter
        items.Add(parameter)
        Return parameter
    End Function

    Public Overloads Function Add(ByVal name As String, ByVal dataType As OleDbType) As OleDbParameter
        Return Add(New OleDbParameter(name, dataType))
    End Function

    Public Overloads Function Add(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer) As OleDbParameter
        Return Add(New OleDbParameter(name, dataType, size))
    End Function

    Public Overloads Overrides Function Add(ByVal value As Object) As Integer
        items.Add(CType(value, OleDbParameter))
        Return items.Count - 1
    End Function

    Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
        Dim p As New OleDbParameter()
        p.ParameterName = name
        p.Value = value
        Return Add(p)
    End Function

    Public Overrides Sub AddRange(ByVal values As Array)
        For Each p As OleDbParameter In values
            items.Add(p)
        Next
    End Sub

    Default Public Overloads Property Item(ByVal index As Integer) As OleDbParameter
        Get
            Return items(index)
        End Get
        Set(ByVal value As OleDbParameter)
            items(index) = value
        End Set
    End Property

    Default Public Overloads Property Item(ByVal name As String) As OleDbParameter
        Get
            Dim i As Integer = IndexOf(name)
            If i < 0 Then Throw New IndexOutOfRangeException("No parameter named " & name & ".")
            Return items(i)
        End Get
        Set(ByVal value As OleDbParameter)
            items(IndexOf(name)) = value
        End Set
    End Property

    Public Overrides ReadOnly Property Count As Integer
        Get
            Return items.Count
        End Get
    End Property

    Public Overrides ReadOnly Property SyncRoot As Object
        Get
            Return items
        End Get
    End Property

    Public Overrides Sub Clear()
        items.Clear()
    End Sub

    Public Overrides Function Contains(ByVal value As Object) As Boolean
        Return items.Contains(TryCast(value, OleDbParameter))
    End Function

    Public Overrides Function Contains(ByVal value As String) As Boolean
        Return IndexOf(value) >= 0
    End Function

    Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
        CType(items, ICollection).CopyTo(array, index)
    End Sub

    Public Overrides Function GetEnumerator() As IEnumerator
        Return items.GetEnumerator()
    End Function

    Public Overrides Function IndexOf(ByVal value As Object) As Integer
        Return items.IndexOf(TryCast(value, OleDbParameter))
    End Function

    Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
        Return items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
        items.Insert(index, CType(value, OleDbParameter))
    End Sub

    ''' <summary>
    ''' A parameter not in the list is passed over silently here; System.Data.OleDb throws
    ''' ArgumentException.
    ''' </summary>
    Public Overrides Sub Remove(ByVal value As Object)
        items.Remove(CType(value, OleDbParameter))
    End Sub

    Public Overrides Sub RemoveAt(ByVal index As Integer)
        items.RemoveAt(index)
    End Sub

    ''' <summary>
    ''' An unknown name ends in List's ArgumentOutOfRangeException here, where System.Data.OleDb
    ''' throws IndexOutOfRangeException.
    ''' </summary>
    Public Overrides Sub RemoveAt(ByVal parameterName As String)
        items.RemoveAt(IndexOf(parameterName))
    End Sub

    Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
        Return items(index)
    End Function

    Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
        Return Item(parameterName)
    End Function

    Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
        items(index) = CType(value, OleDbParameter)
    End Sub

    Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
        Item(parameterName) = CType(value, OleDbParameter)
    End Sub
End Class

Imports System.Reflection

' The DataSet of the customers, code-table and rights screens (their DsMain/DsLibrary1) and of
' the report screens' edtForm.Mainds: the DataSet-level part and the generated classes that its
' pieces (dsLibrary.Designer.vb, .2) use and do not hold. Each typed table gets a column per
' XColumn field; the other columns of a table come from the adapters' Fill.
Partial Public Class dsLibrary
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' The constructors of the three typed tables build their columns, so the tables are ready
    ''' before any adapter fills them.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        DataSetName = "dsLibrary"
        Tables.Add(New TBCWPARAMDataTable)
        Tables.Add(New TBSYSTYPDataTable)
        Tables.Add(New customersDataTable)
    End Sub

    ' Adds to table a column per field named <column>Column of its class and sets the field.
    Private Shared Sub AddColumns(ByVal table As DataTable, ByVal types As Dictionary(Of String, Type))
        ' DeclaredOnly limits the search to fields declared on the table's own class, so inherited
        ' DataTable fields are skipped. NonPublic is what picks up the Friend column fields.
        For Each f As FieldInfo In table.GetType.GetFields(BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            If Not f.Name.EndsWith("Column") Then Continue For
            ' This strips the six-character suffix "Column". For example, BHColumn gives column
            ' BH, and 客戶編號Column gives 客戶編號.
            Dim nam As String = f.Name.Substring(0, f.Name.Length - 6)
            ' Columns.Add returns the new column, which is stored straight into its field. Any
            ' name missing from types becomes a String column.
            f.SetValue(table, table.Columns.Add(nam, If(types.ContainsKey(nam), types(nam), GetType(String))))
        Next
    End Sub

    Partial Public Class TBCWPARAMDataTable
        Public Sub New()
            TableName = "TBCWPARAM"
            InitClass()
        End Sub
    End Class

    Public Class TBCWPARAMRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Rows come only from the table's NewRowFromBuilder, because DataRow needs a builder.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Public Class TBCWPARAMRowChangeEvent
        Inherits Global.System.EventArgs

        Public ReadOnly Row As TBCWPARAMRow
        Public ReadOnly Action As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As TBCWPARAMRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub
    End Class

    Public Delegate Sub TBCWPARAMRowChangeEventHandler(ByVal sender As Object, ByVal e As TBCWPARAMRowChangeEvent)

    Public Class TBSYSTYPDataTable
        Inherits Global.System.Data.TypedTableBase(Of TBSYSTYPRow)

        ''' <summary>
        ''' AddColumns fills these fields by reflection. The part of each name before "Column"
        ''' becomes the column name, so renaming a field renames its column.
        ''' </summary>
        Friend BHColumn, KINDColumn, VALColumn, MEMOColumn, SHOWColumn, EXPColumn As DataColumn

        Public Sub New()
            TableName = "TBSYSTYP"
            ' The dictionary is empty, so all six columns are String.
            AddColumns(Me, New Dictionary(Of String, Type))
            ' The code is required: its row class reads it without a null check.
            BHColumn.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' Copies made from this table are created as the same typed class.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New TBSYSTYPDataTable
        End Function

        ''' <summary>
        ''' NewRow therefore returns a TBSYSTYPRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New TBSYSTYPRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(TBSYSTYPRow)
        End Function
    End Class

    Public Class customersDataTable
        Inherits Global.System.Data.TypedTableBase(Of customersRow)

        Friend SYSBHColumn, 客戶編號Column, 客戶代號Column, 客戶簡稱Column, 客戶全稱Column, 客戶英名Column, 統一編號Column, _
            聯絡人Column, 電話Column, 財務聯絡人Column, 財務電話Column, 傳真Column, 公司地址Column, 送貨地址Column, 開始日期Column, _
            SRColumn, SR名稱Column, 助理工號Column, 助理名稱Column, 理貨組Column, 單價金額Column, 條碼加名Column, 變更瓦數Column, _
            幣別Column, 稅率Column, 每月結帳日Column, 次月對帳日Column, 支付日Column, 次月Column, 期票Column, 天Column, 負責人Column, _
            信用額度Column, 備註欄Column, 允許出貨Column, 內部計劃Column, 國外Column, 客戶類別Column, BBNAMColumn, SH_CHKSTATEColumn, _
            SH_NAM1Column, SH_DAT1Column, BLSTATEColumn, BL_NAM1Column, BL_DAT1Column As DataColumn

        Public Sub New()
            TableName = "customers"
            ' SYSBH is Long, the seven names below are Boolean, and every other column is String;
            ' for example, 稅率 and 信用額度 are String.
            Dim types As New Dictionary(Of String, Type) From {{"SYSBH", GetType(Long)}}
            ' These names must match a field name without its "Column" suffix. A misspelt name is
            ' ignored, and its column stays String.
            For Each nam As String In {"允許出貨", "內部計劃", "單價金額", "國外", "期票", "條碼加名", "次月"}
                types(nam) = GetType(Boolean)
            Next
            AddColumns(Me, types)
        End Sub

        Protected Overrides Function CreateInstance() As DataTable
            Return New customersDataTable
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New customersRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(customersRow)
        End Function
    End Class
End Class

Option Strict Off
Option Explicit On

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tbwwordetDataTable
        Inherits Global.System.Data.TypedTableBase(Of tbwwordetRow)
        
        Private columnLOTNO As Global.System.Data.DataColumn
        
        Private columnCPBH As Global.System.Data.DataColumn
        
        Private columnPMGG As Global.System.Data.DataColumn
        
        Private columnNUM As Global.System.Data.DataColumn
        
        Private columnORDNO As Global.System.Data.DataColumn
        
        Private columnKHLH As Global.System.Data.DataColumn
        
        Private columnXJZ As Global.System.Data.DataColumn
        
        Private columnDDL As Global.System.Data.DataColumn
        
        Private columnMAKNO As Global.System.Data.DataColumn
        
        Private columnMAKPH As Global.System.Data.DataColumn
        
        Private columnLHZ As Global.System.Data.DataColumn
        
        Private columnWCZ As Global.System.Data.DataColumn
        
        Private columnKHID As Global.System.Data.DataColumn
        
        Private columnWXZ As Global.System.Data.DataColumn
        
        Private columnKHBH As Global.System.Data.DataColumn
        
        Private columnLSXH As Global.System.Data.DataColumn
        
        Private columnCRZ As Global.System.Data.DataColumn
        
        Private columnTSM As Global.System.Data.DataColumn
        
        Private columnBZFS As Global.System.Data.DataColumn
        
        Private columnXCGG As Global.System.Data.DataColumn
        
        Private columnTSSM As Global.System.Data.DataColumn
        
        Private columnPDDAT As Global.System.Data.DataColumn
        
        Private columnCRTDAT As Global.System.Data.DataColumn
        
        Private columnANSWERRQ As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tbwwordet"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LOTNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLOTNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CPBHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCPBH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PMGGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPMGG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NUMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ORDNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnORDNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property KHLHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKHLH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property XJZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXJZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DDLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDDL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MAKNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAKNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MAKPHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAKPH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LHZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLHZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WCZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWCZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property KHIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKHID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WXZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWXZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property KHBHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKHBH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LSXHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLSXH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CRZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCRZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TSMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTSM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BZFSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBZFS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property XCGGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXCGG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TSSMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTSSM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PDDATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPDDAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CRTDATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCRTDAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ANSWERRQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnANSWERRQ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As tbwwordetRow
            Get
                Return CType(Me.Rows(index),tbwwordetRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tbwwordetRowChanging As tbwwordetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tbwwordetRowChanged As tbwwordetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tbwwordetRowDeleting As tbwwordetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tbwwordetRowDeleted As tbwwordetRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddtbwwordetRow(ByVal row As tbwwordetRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddtbwwordetRow( _
                    ByVal LOTNO As String,  _
                    ByVal CPBH As String,  _
                    ByVal PMGG As String,  _
                    ByVal NUM As String,  _
                    ByVal ORDNO As String,  _
                    ByVal KHLH As String,  _
                    ByVal XJZ As String,  _
                    ByVal DDL As String,  _
                    ByVal MAKNO As String,  _
                    ByVal MAKPH As String,  _
                    ByVal LHZ As String,  _
                    ByVal WCZ As String,  _
                    ByVal KHID As String,  _
                    ByVal WXZ As String,  _
                    ByVal KHBH As String,  _
                    ByVal LSXH As String,  _
                    ByVal CRZ As String,  _
                    ByVal TSM As String,  _
                    ByVal BZFS As String,  _
                    ByVal XCGG As String,  _
                    ByVal TSSM As String,  _
                    ByVal PDDAT As String,  _
                    ByVal CRTDAT As String,  _
                    ByVal ANSWERRQ As String) As tbwwordetRow
            Dim rowtbwwordetRow As tbwwordetRow = CType(Me.NewRow,tbwwordetRow)
            Dim columnValuesArray() As Object = New Object() {LOTNO, CPBH, PMGG, NUM, ORDNO, KHLH, XJZ, DDL, MAKNO, MAKPH, LHZ, WCZ, KHID, WXZ, KHBH, LSXH, CRZ, TSM, BZFS, XCGG, TSSM, PDDAT, CRTDAT, ANSWERRQ}
            rowtbwwordetRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtbwwordetRow)
            Return rowtbwwordetRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tbwwordetDataTable = CType(MyBase.Clone,tbwwordetDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tbwwordetDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnLOTNO = MyBase.Columns("LOTNO")
            Me.columnCPBH = MyBase.Columns("CPBH")
            Me.columnPMGG = MyBase.Columns("PMGG")
            Me.columnNUM = MyBase.Columns("NUM")
            Me.columnORDNO = MyBase.Columns("ORDNO")
            Me.columnKHLH = MyBase.Columns("KHLH")
            Me.columnXJZ = MyBase.Columns("XJZ")
            Me.columnDDL = MyBase.Columns("DDL")
            Me.columnMAKNO = MyBase.Columns("MAKNO")
            Me.columnMAKPH = MyBase.Columns("MAKPH")
            Me.columnLHZ = MyBase.Columns("LHZ")
            Me.columnWCZ = MyBase.Columns("WCZ")
            Me.columnKHID = MyBase.Columns("KHID")
            Me.columnWXZ = MyBase.Columns("WXZ")
            Me.columnKHBH = MyBase.Columns("KHBH")
            Me.columnLSXH = MyBase.Columns("LSXH")
            Me.columnCRZ = MyBase.Columns("CRZ")
            Me.columnTSM = MyBase.Columns("TSM")
            Me.columnBZFS = MyBase.Columns("BZFS")
            Me.columnXCGG = MyBase.Columns("XCGG")
            Me.columnTSSM = MyBase.Columns("TSSM")
            Me.columnPDDAT = MyBase.Columns("PDDAT")
            Me.columnCRTDAT = MyBase.Columns("CRTDAT")
            Me.columnANSWERRQ = MyBase.Columns("ANSWERRQ")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnLOTNO = New Global.System.Data.DataColumn("LOTNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOTNO)
            Me.columnCPBH = New Global.System.Data.DataColumn("CPBH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPBH)
            Me.columnPMGG = New Global.System.Data.DataColumn("PMGG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPMGG)
            Me.columnNUM = New Global.System.Data.DataColumn("NUM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM)
            Me.columnORDNO = New Global.System.Data.DataColumn("ORDNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnORDNO)
            Me.columnKHLH = New Global.System.Data.DataColumn("KHLH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKHLH)
            Me.columnXJZ = New Global.System.Data.DataColumn("XJZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXJZ)
            Me.columnDDL = New Global.System.Data.DataColumn("DDL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDDL)
            Me.columnMAKNO = New Global.System.Data.DataColumn("MAKNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAKNO)
            Me.columnMAKPH = New Global.System.Data.DataColumn("MAKPH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAKPH)
            Me.columnLHZ = New Global.System.Data.DataColumn("LHZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLHZ)
            Me.columnWCZ = New Global.System.Data.DataColumn("WCZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWCZ)
            Me.columnKHID = New Global.System.Data.DataColumn("KHID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKHID)
            Me.columnWXZ = New Global.System.Data.DataColumn("WXZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWXZ)
            Me.columnKHBH = New Global.System.Data.DataColumn("KHBH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKHBH)
            Me.columnLSXH = New Global.System.Data.DataColumn("LSXH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLSXH)
            Me.columnCRZ = New Global.System.Data.DataColumn("CRZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCRZ)
            Me.columnTSM = New Global.System.Data.DataColumn("TSM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTSM)
            Me.columnBZFS = New Global.System.Data.DataColumn("BZFS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBZFS)
            Me.columnXCGG = New Global.System.Data.DataColumn("XCGG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXCGG)
            Me.columnTSSM = New Global.System.Data.DataColumn("TSSM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTSSM)
            Me.columnPDDAT = New Global.System.Data.DataColumn("PDDAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPDDAT)
            Me.columnCRTDAT = New Global.System.Data.DataColumn("CRTDAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCRTDAT)
            Me.columnANSWERRQ = New Global.System.Data.DataColumn("ANSWERRQ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnANSWERRQ)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewtbwwordetRow() As tbwwordetRow
            Return CType(Me.NewRow,tbwwordetRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tbwwordetRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tbwwordetRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tbwwordetRowChangedEvent) Is Nothing) Then
                RaiseEvent tbwwordetRowChanged(Me, New tbwwordetRowChangeEvent(CType(e.Row,tbwwordetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tbwwordetRowChangingEvent) Is Nothing) Then
                RaiseEvent tbwwordetRowChanging(Me, New tbwwordetRowChangeEvent(CType(e.Row,tbwwordetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tbwwordetRowDeletedEvent) Is Nothing) Then
                RaiseEvent tbwwordetRowDeleted(Me, New tbwwordetRowChangeEvent(CType(e.Row,tbwwordetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tbwwordetRowDeletingEvent) Is Nothing) Then
                RaiseEvent tbwwordetRowDeleting(Me, New tbwwordetRowChangeEvent(CType(e.Row,tbwwordetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovetbwwordetRow(ByVal row As tbwwordetRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSet1 = New DataSet1()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tbwwordetDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub tbwwordetDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.KHIDColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class D1XXDataTable
        Inherits Global.System.Data.TypedTableBase(Of D1XXRow)
        
        Private column訂單項次 As Global.System.Data.DataColumn
        
        Private columnPMGG As Global.System.Data.DataColumn
        
        Private column客戶料號 As Global.System.Data.DataColumn
        
        Private columnZZMC As Global.System.Data.DataColumn
        
        Private columnCPH As Global.System.Data.DataColumn
        
        Private column數量 As Global.System.Data.DataColumn
        
        Private columnKSSJSJ As Global.System.Data.DataColumn
        
        Private columnZJSJSJ As Global.System.Data.DataColumn
        
        Private columnCLGY As Global.System.Data.DataColumn
        
        Private columnTJMC As Global.System.Data.DataColumn
        
    End Class
    
End Class

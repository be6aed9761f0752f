Option Strict Off
Option Explicit On

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TBYSMONEYDataTable
        Inherits Global.System.Data.TypedTableBase(Of TBYSMONEYRow)
        
        Private columnBMNAM As Global.System.Data.DataColumn
        
        Private columnEMPNAM As Global.System.Data.DataColumn
        
        Private columnYER As Global.System.Data.DataColumn
        
        Private columnHSTYP As Global.System.Data.DataColumn
        
        Private columnDAT11234 As Global.System.Data.DataColumn
        
        Private columnDAT15678 As Global.System.Data.DataColumn
        
        Private columnDAT21234 As Global.System.Data.DataColumn
        
        Private columnDAT25678 As Global.System.Data.DataColumn
        
        Private columnDAT11 As Global.System.Data.DataColumn
        
        Private columnDAT12 As Global.System.Data.DataColumn
        
        Private columnDAT13 As Global.System.Data.DataColumn
        
        Private columnDAT14 As Global.System.Data.DataColumn
        
        Private columnDAT15 As Global.System.Data.DataColumn
        
        Private columnDAT16 As Global.System.Data.DataColumn
        
        Private columnDAT17 As Global.System.Data.DataColumn
        
        Private columnDAT18 As Global.System.Data.DataColumn
        
        Private columnDAT21 As Global.System.Data.DataColumn
        
        Private columnDAT22 As Global.System.Data.DataColumn
        
        Private columnDAT23 As Global.System.Data.DataColumn
        
        Private columnDAT24 As Global.System.Data.DataColumn
        
        Private columnDAT25 As Global.System.Data.DataColumn
        
        Private columnDAT26 As Global.System.Data.DataColumn
        
        Private columnDAT27 As Global.System.Data.DataColumn
        
        Private columnDAT28 As Global.System.Data.DataColumn
        
        Private columnDAT31 As Global.System.Data.DataColumn
        
        Private columnDAT32 As Global.System.Data.DataColumn
        
        Private columnDAT33 As Global.System.Data.DataColumn
        
        Private columnDAT34 As Global.System.Data.DataColumn
        
        Private columnN As Global.System.Data.DataColumn
        
        Private columnY As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT11234Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT11234
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT15678Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT15678
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT21234Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT21234
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT25678Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT25678
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT16
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT17
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT18
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT21
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT22
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT23
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT24
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT25
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT26Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT26
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT27
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT28Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT28
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT31Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT31
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT32
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT33Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT33
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAT34Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAT34
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property YColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnY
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TBYSMONEYRow
            Get
                Return CType(Me.Rows(index),TBYSMONEYRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TBYSMONEYRowChanging As TBYSMONEYRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TBYSMONEYRowChanged As TBYSMONEYRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TBYSMONEYRowDeleting As TBYSMONEYRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TBYSMONEYRowDeleted As TBYSMONEYRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddTBYSMONEYRow(ByVal row As TBYSMONEYRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddTBYSMONEYRow( _
                    ByVal BMNAM As String,  _
                    ByVal EMPNAM As String,  _
                    ByVal YER As String,  _
                    ByVal HSTYP As String,  _
                    ByVal DAT11234 As Double,  _
                    ByVal DAT15678 As Double,  _
                    ByVal DAT21234 As Double,  _
                    ByVal DAT25678 As Double,  _
                    ByVal DAT11 As Double,  _
                    ByVal DAT12 As Double,  _
                    ByVal DAT13 As Double,  _
                    ByVal DAT14 As Double,  _
                    ByVal DAT15 As Double,  _
                    ByVal DAT16 As Double,  _
                    ByVal DAT17 As Double,  _
                    ByVal DAT18 As Double,  _
                    ByVal DAT21 As Double,  _
                    ByVal DAT22 As Double,  _
                    ByVal DAT23 As Double,  _
                    ByVal DAT24 As Double,  _
                    ByVal DAT25 As Double,  _
                    ByVal DAT26 As Double,  _
                    ByVal DAT27 As Double,  _
                    ByVal DAT28 As Double,  _
                    ByVal DAT31 As Double,  _
                    ByVal DAT32 As Double,  _
                    ByVal DAT33 As Double,  _
                    ByVal DAT34 As Double,  _
                    ByVal N As Integer,  _
                    ByVal Y As Integer) As TBYSMONEYRow
            Dim rowTBYSMONEYRow As TBYSMONEYRow = CType(Me.NewRow,TBYSMONEYRow)
            Dim columnValuesArray() As Object = New Object() {BMNAM, EMPNAM, YER, HSTYP, DAT11234, DAT15678, DAT21234, DAT25678, DAT11, DAT12, DAT13, DAT14, DAT15, DAT16, DAT17, DAT18, DAT21, DAT22, DAT23, DAT24, DAT25, DAT26, DAT27, DAT28, DAT31, DAT32, DAT33, DAT34, N, Y}
            rowTBYSMONEYRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTBYSMONEYRow)
            Return rowTBYSMONEYRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TBYSMONEYDataTable = CType(MyBase.Clone,TBYSMONEYDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TBYSMONEYDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBMNAM = MyBase.Columns("BMNAM")
            Me.columnEMPNAM = MyBase.Columns("EMPNAM")
            Me.columnYER = MyBase.Columns("YER")
            Me.columnHSTYP = MyBase.Columns("HSTYP")
            Me.columnDAT11234 = MyBase.Columns("DAT11234")
            Me.columnDAT15678 = MyBase.Columns("DAT15678")
            Me.columnDAT21234 = MyBase.Columns("DAT21234")
            Me.columnDAT25678 = MyBase.Columns("DAT25678")
            Me.columnDAT11 = MyBase.Columns("DAT11")
            Me.columnDAT12 = MyBase.Columns("DAT12")
            Me.columnDAT13 = MyBase.Columns("DAT13")
            Me.columnDAT14 = MyBase.Columns("DAT14")
            Me.columnDAT15 = MyBase.Columns("DAT15")
            Me.columnDAT16 = MyBase.Columns("DAT16")
            Me.columnDAT17 = MyBase.Columns("DAT17")
            Me.columnDAT18 = MyBase.Columns("DAT18")
            Me.columnDAT21 = MyBase.Columns("DAT21")
            Me.columnDAT22 = MyBase.Columns("DAT22")
            Me.columnDAT23 = MyBase.Columns("DAT23")
            Me.columnDAT24 = MyBase.Columns("DAT24")
            Me.columnDAT25 = MyBase.Columns("DAT25")
            Me.columnDAT26 = MyBase.Columns("DAT26")
            Me.columnDAT27 = MyBase.Columns("DAT27")
            Me.columnDAT28 = MyBase.Columns("DAT28")
            Me.columnDAT31 = MyBase.Columns("DAT31")
            Me.columnDAT32 = MyBase.Columns("DAT32")
            Me.columnDAT33 = MyBase.Columns("DAT33")
            Me.columnDAT34 = MyBase.Columns("DAT34")
            Me.columnN = MyBase.Columns("N")
            Me.columnY = MyBase.Columns("Y")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBMNAM = New Global.System.Data.DataColumn("BMNAM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBMNAM)
            Me.columnEMPNAM = New Global.System.Data.DataColumn("EMPNAM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMPNAM)
            Me.columnYER = New Global.System.Data.DataColumn("YER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYER)
            Me.columnHSTYP = New Global.System.Data.DataColumn("HSTYP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHSTYP)
            Me.columnDAT11234 = New Global.System.Data.DataColumn("DAT11234", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT11234)
            Me.columnDAT15678 = New Global.System.Data.DataColumn("DAT15678", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT15678)
            Me.columnDAT21234 = New Global.System.Data.DataColumn("DAT21234", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT21234)
            Me.columnDAT25678 = New Global.System.Data.DataColumn("DAT25678", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT25678)
            Me.columnDAT11 = New Global.System.Data.DataColumn("DAT11", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT11)
            Me.columnDAT12 = New Global.System.Data.DataColumn("DAT12", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT12)
            Me.columnDAT13 = New Global.System.Data.DataColumn("DAT13", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT13)
            Me.columnDAT14 = New Global.System.Data.DataColumn("DAT14", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT14)
            Me.columnDAT15 = New Global.System.Data.DataColumn("DAT15", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT15)
            Me.columnDAT16 = New Global.System.Data.DataColumn("DAT16", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT16)
            Me.columnDAT17 = New Global.System.Data.DataColumn("DAT17", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT17)
            Me.columnDAT18 = New Global.System.Data.DataColumn("DAT18", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT18)
            Me.columnDAT21 = New Global.System.Data.DataColumn("DAT21", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT21)
            Me.columnDAT22 = New Global.System.Data.DataColumn("DAT22", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT22)
            Me.columnDAT23 = New Global.System.Data.DataColumn("DAT23", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT23)
            Me.columnDAT24 = New Global.System.Data.DataColumn("DAT24", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT24)
            Me.columnDAT25 = New Global.System.Data.DataColumn("DAT25", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT25)
            Me.columnDAT26 = New Global.System.Data.DataColumn("DAT26", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT26)
            Me.columnDAT27 = New Global.System.Data.DataColumn("DAT27", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT27)
            Me.columnDAT28 = New Global.System.Data.DataColumn("DAT28", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT28)
            Me.columnDAT31 = New Global.System.Data.DataColumn("DAT31", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT31)
            Me.columnDAT32 = New Global.System.Data.DataColumn("DAT32", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT32)
            Me.columnDAT33 = New Global.System.Data.DataColumn("DAT33", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT33)
            Me.columnDAT34 = New Global.System.Data.DataColumn("DAT34", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT34)
            Me.columnN = New Global.System.Data.DataColumn("N", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN)
            Me.columnY = New Global.System.Data.DataColumn("Y", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnY)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewTBYSMONEYRow() As TBYSMONEYRow
            Return CType(Me.NewRow,TBYSMONEYRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TBYSMONEYRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TBYSMONEYRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TBYSMONEYRowChangedEvent) Is Nothing) Then
                RaiseEvent TBYSMONEYRowChanged(Me, New TBYSMONEYRowChangeEvent(CType(e.Row,TBYSMONEYRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TBYSMONEYRowChangingEvent) Is Nothing) Then
                RaiseEvent TBYSMONEYRowChanging(Me, New TBYSMONEYRowChangeEvent(CType(e.Row,TBYSMONEYRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TBYSMONEYRowDeletedEvent) Is Nothing) Then
                RaiseEvent TBYSMONEYRowDeleted(Me, New TBYSMONEYRowChangeEvent(CType(e.Row,TBYSMONEYRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TBYSMONEYRowDeletingEvent) Is Nothing) Then
                RaiseEvent TBYSMONEYRowDeleting(Me, New TBYSMONEYRowChangeEvent(CType(e.Row,TBYSMONEYRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveTBYSMONEYRow(ByVal row As TBYSMONEYRow)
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
            attribute2.FixedValue = "TBYSMONEYDataTable"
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
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class T_FQuos_SRow
        Inherits Global.System.Data.DataRow
        
        Private tableT_FQuos_S As T_FQuos_SDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableT_FQuos_S = CType(Me.Table,T_FQuos_SDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 報價單號() As String
            Get
                Try 
                    Return CType(Me(Me.tableT_FQuos_S.報價單號Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""T_FQuos_S""中列""報價單號""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableT_FQuos_S.報價單號Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 報價日期() As String
            Get
                Try 
                    Return CType(Me(Me.tableT_FQuos_S.報價日期Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""T_FQuos_S""中列""報價日期""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableT_FQuos_S.報價日期Column) = value
            End Set
        End Property
        
    End Class
    
End Class

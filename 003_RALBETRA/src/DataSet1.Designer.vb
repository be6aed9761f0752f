Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSet1"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Private tableT_FQuos_S As T_FQuos_SDataTable
    
    Private tabletbwword As tbwwordDataTable
    
    Private tableEmpsp1 As Empsp1DataTable
    
    Private tableDX As DXDataTable
    
    Private tablepurins As purinsDataTable
    
    Private tabletbsysml As tbsysmlDataTable
    
    Private tabletbwwordet As tbwwordetDataTable
    
    Private tableD1XX As D1XXDataTable
    
    Private tableD2dd As D2ddDataTable
    
    Private tableSales As SalesDataTable
    
    Private tableD12 As D12DataTable
    
    Private tableOrders As OrdersDataTable
    
    Private tableD1zz As D1zzDataTable
    
    Private tablevTbcwskdzd As vTbcwskdzdDataTable
    
    Private tableTBCWMLB As TBCWMLBDataTable
    
    Private tableTBCWMLBB As TBCWMLBBDataTable
    
    Private tableD2 As D2DataTable
    
    Private tableD100 As D100DataTable
    
    Private tableD1 As D1DataTable
    
    Private tableTBYSSYSKM As TBYSSYSKMDataTable
    
    Private tableTBRSQJD As TBRSQJDDataTable
    
    Private tableTBYSSYSBZ As TBYSSYSBZDataTable
    
    Private tableTBYSSYSKM2 As TBYSSYSKM2DataTable
    
    Private tableTBYSMONEY As TBYSMONEYDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("T_FQuos_S")) Is Nothing) Then
                MyBase.Tables.Add(New T_FQuos_SDataTable(ds.Tables("T_FQuos_S")))
            End If
            If (Not (ds.Tables("tbwword")) Is Nothing) Then
                MyBase.Tables.Add(New tbwwordDataTable(ds.Tables("tbwword")))
            End If
            If (Not (ds.Tables("Empsp1")) Is Nothing) Then
                MyBase.Tables.Add(New Empsp1DataTable(ds.Tables("Empsp1")))
            End If
            If (Not (ds.Tables("DX")) Is Nothing) Then
                MyBase.Tables.Add(New DXDataTable(ds.Tables("DX")))
            End If
            If (Not (ds.Tables("purins")) Is Nothing) Then
                MyBase.Tables.Add(New purinsDataTable(ds.Tables("purins")))
            End If
            If (Not (ds.Tables("tbsysml")) Is Nothing) Then
                MyBase.Tables.Add(New tbsysmlDataTable(ds.Tables("tbsysml")))
            End If
            If (Not (ds.Tables("tbwwordet")) Is Nothing) Then
                MyBase.Tables.Add(New tbwwordetDataTable(ds.Tables("tbwwordet")))
            End If
            If (Not (ds.Tables("D1XX")) Is Nothing) Then
                MyBase.Tables.Add(New D1XXDataTable(ds.Tables("D1XX")))
            End If
            If (Not (ds.Tables("D2dd")) Is Nothing) Then
                MyBase.Tables.Add(New D2ddDataTable(ds.Tables("D2dd")))
            End If
            If (Not (ds.Tables("Sales")) Is Nothing) Then
                MyBase.Tables.Add(New SalesDataTable(ds.Tables("Sales")))
            End If
            If (Not (ds.Tables("D12")) Is Nothing) Then
                MyBase.Tables.Add(New D12DataTable(ds.Tables("D12")))
            End If
            If (Not (ds.Tables("Orders")) Is Nothing) Then
                MyBase.Tables.Add(New OrdersDataTable(ds.Tables("Orders")))
            End If
            If (Not (ds.Tables("D1zz")) Is Nothing) Then
                MyBase.Tables.Add(New D1zzDataTable(ds.Tables("D1zz")))
            End If
            If (Not (ds.Tables("vTbcwskdzd")) Is Nothing) Then
                MyBase.Tables.Add(New vTbcwskdzdDataTable(ds.Tables("vTbcwskdzd")))
            End If
            If (Not (ds.Tables("TBCWMLB")) Is Nothing) Then
                MyBase.Tables.Add(New TBCWMLBDataTable(ds.Tables("TBCWMLB")))
            End If
            If (Not (ds.Tables("tbcwmlbb")) Is Nothing) Then
                MyBase.Tables.Add(New TBCWMLBBDataTable(ds.Tables("tbcwmlbb")))
            End If
            If (Not (ds.Tables("D2")) Is Nothing) Then
                MyBase.Tables.Add(New D2DataTable(ds.Tables("D2")))
            End If
            If (Not (ds.Tables("D100")) Is Nothing) Then
                MyBase.Tables.Add(New D100DataTable(ds.Tables("D100")))
            End If
            If (Not (ds.Tables("D1")) Is Nothing) Then
                MyBase.Tables.Add(New D1DataTable(ds.Tables("D1")))
            End If
            If (Not (ds.Tables("TBYSSYSKM")) Is Nothing) Then
                MyBase.Tables.Add(New TBYSSYSKMDataTable(ds.Tables("TBYSSYSKM")))
            End If
            If (Not (ds.Tables("TBRSQJD")) Is Nothing) Then
                MyBase.Tables.Add(New TBRSQJDDataTable(ds.Tables("TBRSQJD")))
            End If
            If (Not (ds.Tables("TBYSSYSBZ")) Is Nothing) Then
                MyBase.Tables.Add(New TBYSSYSBZDataTable(ds.Tables("TBYSSYSBZ")))
            End If
            If (Not (ds.Tables("TBYSSYSKM2")) Is Nothing) Then
                MyBase.Tables.Add(New TBYSSYSKM2DataTable(ds.Tables("TBYSSYSKM2")))
            End If
            If (Not (ds.Tables("TBYSMONEY")) Is Nothing) Then
                MyBase.Tables.Add(New TBYSMONEYDataTable(ds.Tables("TBYSMONEY")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property T_FQuos_S() As T_FQuos_SDataTable
        Get
            Return Me.tableT_FQuos_S
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tbwword() As tbwwordDataTable
        Get
            Return Me.tabletbwword
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Empsp1() As Empsp1DataTable
        Get
            Return Me.tableEmpsp1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DX() As DXDataTable
        Get
            Return Me.tableDX
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property purins() As purinsDataTable
        Get
            Return Me.tablepurins
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tbsysml() As tbsysmlDataTable
        Get
            Return Me.tabletbsysml
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tbwwordet() As tbwwordetDataTable
        Get
            Return Me.tabletbwwordet
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property D1XX() As D1XXDataTable
        Get
            Return Me.tableD1XX
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property D2dd() As D2ddDataTable
        Get
            Return Me.tableD2dd
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Sales() As SalesDataTable
        Get
            Return Me.tableSales
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property D12() As D12DataTable
        Get
            Return Me.tableD12
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Orders() As OrdersDataTable
        Get
            Return Me.tableOrders
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property D1zz() As D1zzDataTable
        Get
            Return Me.tableD1zz
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property vTbcwskdzd() As vTbcwskdzdDataTable
        Get
            Return Me.tablevTbcwskdzd
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TBCWMLB() As TBCWMLBDataTable
        Get
            Return Me.tableTBCWMLB
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TBCWMLBB() As TBCWMLBBDataTable
        Get
            Return Me.tableTBCWMLBB
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property D2() As D2DataTable
        Get
            Return Me.tableD2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property D100() As D100DataTable
        Get
            Return Me.tableD100
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property D1() As D1DataTable
        Get
            Return Me.tableD1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TBYSSYSKM() As TBYSSYSKMDataTable
        Get
            Return Me.tableTBYSSYSKM
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TBRSQJD() As TBRSQJDDataTable
        Get
            Return Me.tableTBRSQJD
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TBYSSYSBZ() As TBYSSYSBZDataTable
        Get
            Return Me.tableTBYSSYSBZ
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TBYSSYSKM2() As TBYSSYSKM2DataTable
        Get
            Return Me.tableTBYSSYSKM2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TBYSMONEY() As TBYSMONEYDataTable
        Get
            Return Me.tableTBYSMONEY
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSet1 = CType(MyBase.Clone,DataSet1)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("T_FQuos_S")) Is Nothing) Then
                MyBase.Tables.Add(New T_FQuos_SDataTable(ds.Tables("T_FQuos_S")))
            End If
            If (Not (ds.Tables("tbwword")) Is Nothing) Then
                MyBase.Tables.Add(New tbwwordDataTable(ds.Tables("tbwword")))
            End If
            If (Not (ds.Tables("Empsp1")) Is Nothing) Then
                MyBase.Tables.Add(New Empsp1DataTable(ds.Tables("Empsp1")))
            End If
            If (Not (ds.Tables("DX")) Is Nothing) Then
                MyBase.Tables.Add(New DXDataTable(ds.Tables("DX")))
            End If
            If (Not (ds.Tables("purins")) Is Nothing) Then
                MyBase.Tables.Add(New purinsDataTable(ds.Tables("purins")))
            End If
            If (Not (ds.Tables("tbsysml")) Is Nothing) Then
                MyBase.Tables.Add(New tbsysmlDataTable(ds.Tables("tbsysml")))
            End If
            If (Not (ds.Tables("tbwwordet")) Is Nothing) Then
                MyBase.Tables.Add(New tbwwordetDataTable(ds.Tables("tbwwordet")))
            End If
            If (Not (ds.Tables("D1XX")) Is Nothing) Then
                MyBase.Tables.Add(New D1XXDataTable(ds.Tables("D1XX")))
            End If
            If (Not (ds.Tables("D2dd")) Is Nothing) Then
                MyBase.Tables.Add(New D2ddDataTable(ds.Tables("D2dd")))
            End If
            If (Not (ds.Tables("Sales")) Is Nothing) Then
                MyBase.Tables.Add(New SalesDataTable(ds.Tables("Sales")))
            End If
            If (Not (ds.Tables("D12")) Is Nothing) Then
                MyBase.Tables.Add(New D12DataTable(ds.Tables("D12")))
            End If
            If (Not (ds.Tables("Orders")) Is Nothing) Then
                MyBase.Tables.Add(New OrdersDataTable(ds.Tables("Orders")))
            End If
            If (Not (ds.Tables("D1zz")) Is Nothing) Then
                MyBase.Tables.Add(New D1zzDataTable(ds.Tables("D1zz")))
            End If
            If (Not (ds.Tables("vTbcwskdzd")) Is Nothing) Then
                MyBase.Tables.Add(New vTbcwskdzdDataTable(ds.Tables("vTbcwskdzd")))
            End If
            If (Not (ds.Tables("TBCWMLB")) Is Nothing) Then
                MyBase.Tables.Add(New TBCWMLBDataTable(ds.Tables("TBCWMLB")))
            End If
            If (Not (ds.Tables("tbcwmlbb")) Is Nothing) Then
                MyBase.Tables.Add(New TBCWMLBBDataTable(ds.Tables("tbcwmlbb")))
            End If
            If (Not (ds.Tables("D2")) Is Nothing) Then
                MyBase.Tables.Add(New D2DataTable(ds.Tables("D2")))
            End If
            If (Not (ds.Tables("D100")) Is Nothing) Then
                MyBase.Tables.Add(New D100DataTable(ds.Tables("D100")))
            End If
            If (Not (ds.Tables("D1")) Is Nothing) Then
                MyBase.Tables.Add(New D1DataTable(ds.Tables("D1")))
            End If
            If (Not (ds.Tables("TBYSSYSKM")) Is Nothing) Then
                MyBase.Tables.Add(New TBYSSYSKMDataTable(ds.Tables("TBYSSYSKM")))
            End If
            If (Not (ds.Tables("TBRSQJD")) Is Nothing) Then
                MyBase.Tables.Add(New TBRSQJDDataTable(ds.Tables("TBRSQJD")))
            End If
            If (Not (ds.Tables("TBYSSYSBZ")) Is Nothing) Then
                MyBase.Tables.Add(New TBYSSYSBZDataTable(ds.Tables("TBYSSYSBZ")))
            End If
            If (Not (ds.Tables("TBYSSYSKM2")) Is Nothing) Then
                MyBase.Tables.Add(New TBYSSYSKM2DataTable(ds.Tables("TBYSSYSKM2")))
            End If
            If (Not (ds.Tables("TBYSMONEY")) Is Nothing) Then
                MyBase.Tables.Add(New TBYSMONEYDataTable(ds.Tables("TBYSMONEY")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
End Class

Option Strict Off
Option Explicit On

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class vTbcwskdzdRow
        Inherits Global.System.Data.DataRow
        
        Private tablevTbcwskdzd As vTbcwskdzdDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LPGG() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.LPGGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""LPGG""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.LPGGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DW() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.DWColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""DW""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.DWColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SL() As Double
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.SLColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""SL""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.SLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DJ() As Double
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.DJColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""DJ""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.DJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property JE() As Double
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.JEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""JE""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.JEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ScanTime() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.ScanTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""ScanTime""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.ScanTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EXP12() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.EXP12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""EXP12""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.EXP12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 已讀量() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.已讀量Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""已讀量""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.已讀量Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ORDNO() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.ORDNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""ORDNO""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.ORDNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property XSDH() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.XSDHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""XSDH""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.XSDHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KHLH() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.KHLHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""KHLH""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.KHLHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KHPO() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.KHPOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""KHPO""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.KHPOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property XSXC() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.XSXCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""XSXC""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.XSXCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property XSRQ() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.XSRQColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""XSRQ""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.XSRQColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DDSL() As Double
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.DDSLColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""DDSL""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.DDSLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Z() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.ZColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""Z""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.ZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property X() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.XColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""X""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.XColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KHJC() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.KHJCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""KHJC""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.KHJCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KHDH() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.KHDHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""KHDH""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.KHDHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KHCZ() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.KHCZColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""KHCZ""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.KHCZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LLR() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.LLRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""LLR""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.LLRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BB() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.BBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""BB""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.BBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property JZMON() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.JZMONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""JZMON""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.JZMONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KHLB() As String
            Get
                Try 
                    Return CType(Me(Me.tablevTbcwskdzd.KHLBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""vTbcwskdzd""中列""KHLB""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablevTbcwskdzd.KHLBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLPBHNull() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.LPBHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLPBHNull()
            Me(Me.tablevTbcwskdzd.LPBHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLPMCNull() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.LPMCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLPMCNull()
            Me(Me.tablevTbcwskdzd.LPMCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLPGGNull() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.LPGGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLPGGNull()
            Me(Me.tablevTbcwskdzd.LPGGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDWNull() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.DWColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDWNull()
            Me(Me.tablevTbcwskdzd.DWColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSLNull() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.SLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSLNull()
            Me(Me.tablevTbcwskdzd.SLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDJNull() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.DJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDJNull()
            Me(Me.tablevTbcwskdzd.DJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsJENull() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.JEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetJENull()
            Me(Me.tablevTbcwskdzd.JEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsScanTimeNull() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.ScanTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetScanTimeNull()
            Me(Me.tablevTbcwskdzd.ScanTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEXP12Null() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.EXP12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEXP12Null()
            Me(Me.tablevTbcwskdzd.EXP12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is已讀量Null() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.已讀量Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set已讀量Null()
            Me(Me.tablevTbcwskdzd.已讀量Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsORDNONull() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.ORDNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetORDNONull()
            Me(Me.tablevTbcwskdzd.ORDNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsXSDHNull() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.XSDHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetXSDHNull()
            Me(Me.tablevTbcwskdzd.XSDHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsKHLHNull() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.KHLHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetKHLHNull()
            Me(Me.tablevTbcwskdzd.KHLHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsKHPONull() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.KHPOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetKHPONull()
            Me(Me.tablevTbcwskdzd.KHPOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsXSXCNull() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.XSXCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetXSXCNull()
            Me(Me.tablevTbcwskdzd.XSXCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsXSRQNull() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.XSRQColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetXSRQNull()
            Me(Me.tablevTbcwskdzd.XSRQColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDDSLNull() As Boolean
            Return Me.IsNull(Me.tablevTbcwskdzd.DDSLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDDSLNull()
            Me(Me.tablevTbcwskdzd.DDSLColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class

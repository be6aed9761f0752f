Option Strict Off
Option Explicit On

Partial Public Class dsLibrary
    Inherits Global.System.Data.DataSet
    
    Partial Public Class customersRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 電話() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.電話Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““電話””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.電話Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 財務聯絡人() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.財務聯絡人Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““財務聯絡人””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.財務聯絡人Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 財務電話() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.財務電話Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““財務電話””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.財務電話Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 傳真() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.傳真Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““傳真””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.傳真Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 公司地址() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.公司地址Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““公司地址””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.公司地址Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 送貨地址() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.送貨地址Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““送貨地址””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.送貨地址Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 開始日期() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.開始日期Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““開始日期””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.開始日期Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SR() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.SRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““SR””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.SRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SR名稱() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.SR名稱Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““SR名稱””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.SR名稱Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 助理工號() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.助理工號Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““助理工號””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.助理工號Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 助理名稱() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.助理名稱Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““助理名稱””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.助理名稱Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 理貨組() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.理貨組Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““理貨組””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.理貨組Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 單價金額() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.單價金額Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““單價金額””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.單價金額Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 條碼加名() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.條碼加名Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““條碼加名””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.條碼加名Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 變更瓦數() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.變更瓦數Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““變更瓦數””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.變更瓦數Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 幣別() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.幣別Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““幣別””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.幣別Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 稅率() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.稅率Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““稅率””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.稅率Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 每月結帳日() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.每月結帳日Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““每月結帳日””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.每月結帳日Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 次月對帳日() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.次月對帳日Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““次月對帳日””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.次月對帳日Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 支付日() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.支付日Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““支付日””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.支付日Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 次月() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.次月Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““次月””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.次月Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 期票() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.期票Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““期票””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.期票Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 天() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.天Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““天””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.天Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 負責人() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.負責人Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““負責人””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.負責人Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 信用額度() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.信用額度Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““信用額度””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.信用額度Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 備註欄() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.備註欄Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““備註欄””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.備註欄Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 允許出貨() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.允許出貨Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““允許出貨””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.允許出貨Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 內部計劃() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.內部計劃Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““內部計劃””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.內部計劃Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 國外() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.國外Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““國外””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.國外Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 客戶類別() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.客戶類別Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““客戶類別””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.客戶類別Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 統一編號() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.統一編號Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““統一編號””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.統一編號Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SYSBH() As Long
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.SYSBHColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““SYSBH””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.SYSBHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property 客戶代號() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.客戶代號Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““客戶代號””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.客戶代號Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BBNAM() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.BBNAMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““BBNAM””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.BBNAMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SH_CHKSTATE() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.SH_CHKSTATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““SH_CHKSTATE””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.SH_CHKSTATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SH_NAM1() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.SH_NAM1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““SH_NAM1””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.SH_NAM1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SH_DAT1() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.SH_DAT1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““SH_DAT1””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.SH_DAT1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BLSTATE() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.BLSTATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““BLSTATE””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.BLSTATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_NAM1() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.BL_NAM1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““BL_NAM1””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.BL_NAM1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BL_DAT1() As String
            Get
                Try 
                    Return CType(Me(Me.tablecustomers.BL_DAT1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““customers””中列““BL_DAT1””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tablecustomers.BL_DAT1Column) = value
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class T_FQuos_SRow
        Inherits Global.System.Data.DataRow
        
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property 客户流水号() As String
                Get
                    Try 
                        Return CType(Me(Me.tableT_FQuos_S.客户流水号Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""T_FQuos_S""中列""客户流水号""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableT_FQuos_S.客户流水号Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property 客戶全稱() As String
                Get
                    Try 
                        Return CType(Me(Me.tableT_FQuos_S.客戶全稱Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""T_FQuos_S""中列""客戶全稱""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableT_FQuos_S.客戶全稱Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property 電話() As String
                Get
                    Try 
                        Return CType(Me(Me.tableT_FQuos_S.電話Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""T_FQuos_S""中列""電話""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableT_FQuos_S.電話Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property 傳真() As String
                Get
                    Try 
                        Return CType(Me(Me.tableT_FQuos_S.傳真Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""T_FQuos_S""中列""傳真""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableT_FQuos_S.傳真Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property 公司地址() As String
                Get
                    Try 
                        Return CType(Me(Me.tableT_FQuos_S.公司地址Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""T_FQuos_S""中列""公司地址""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableT_FQuos_S.公司地址Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property 備註1() As String
                Get
                    Try 
                        Return CType(Me(Me.tableT_FQuos_S.備註1Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""T_FQuos_S""中列""備註1""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableT_FQuos_S.備註1Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property 備註2() As String
                Get
                    Try 
                        Return CType(Me(Me.tableT_FQuos_S.備註2Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""T_FQuos_S""中列""備註2""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableT_FQuos_S.備註2Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property 業助名稱() As String
                Get
                    Try 
                        Return CType(Me(Me.tableT_FQuos_S.業助名稱Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""T_FQuos_S""中列""業助名稱""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableT_FQuos_S.業助名稱Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property 員工姓名() As String
                Get
                    Try 
                        Return CType(Me(Me.tableT_FQuos_S.員工姓名Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""T_FQuos_S""中列""員工姓名""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableT_FQuos_S.員工姓名Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property 幣別() As String
                Get
                    Try 
                        Return CType(Me(Me.tableT_FQuos_S.幣別Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""T_FQuos_S""中列""幣別""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableT_FQuos_S.幣別Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property 聯絡人() As String
                Get
                    Try 
                        Return CType(Me(Me.tableT_FQuos_S.聯絡人Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""T_FQuos_S""中列""聯絡人""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableT_FQuos_S.聯絡人Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property SHNAM() As String
                Get
                    Try 
                        Return CType(Me(Me.tableT_FQuos_S.SHNAMColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""T_FQuos_S""中列""SHNAM""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tableT_FQuos_S.SHNAMColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function Is報價單號Null() As Boolean
                Return Me.IsNull(Me.tableT_FQuos_S.報價單號Column)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub Set報價單號Null()
                Me(Me.tableT_FQuos_S.報價單號Column) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function Is報價日期Null() As Boolean
                Return Me.IsNull(Me.tableT_FQuos_S.報價日期Column)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub Set報價日期Null()
                Me(Me.tableT_FQuos_S.報價日期Column) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function Is客户流水号Null() As Boolean
                Return Me.IsNull(Me.tableT_FQuos_S.客户流水号Column)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub Set客户流水号Null()
                Me(Me.tableT_FQuos_S.客户流水号Column) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function Is客戶全稱Null() As Boolean
                Return Me.IsNull(Me.tableT_FQuos_S.客戶全稱Column)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub Set客戶全稱Null()
                Me(Me.tableT_FQuos_S.客戶全稱Column) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function Is電話Null() As Boolean
                Return Me.IsNull(Me.tableT_FQuos_S.電話Column)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub Set電話Null()
                Me(Me.tableT_FQuos_S.電話Column) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function Is傳真Null() As Boolean
                Return Me.IsNull(Me.tableT_FQuos_S.傳真Column)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub Set傳真Null()
                Me(Me.tableT_FQuos_S.傳真Column) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function Is公司地址Null() As Boolean
                Return Me.IsNull(Me.tableT_FQuos_S.公司地址Column)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub Set公司地址Null()
                Me(Me.tableT_FQuos_S.公司地址Column) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function Is備註1Null() As Boolean
                Return Me.IsNull(Me.tableT_FQuos_S.備註1Column)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub Set備註1Null()
                Me(Me.tableT_FQuos_S.備註1Column) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function Is備註2Null() As Boolean
                Return Me.IsNull(Me.tableT_FQuos_S.備註2Column)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub Set備註2Null()
                Me(Me.tableT_FQuos_S.備註2Column) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function Is業助名稱Null() As Boolean
                Return Me.IsNull(Me.tableT_FQuos_S.業助名稱Column)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub Set業助名稱Null()
                Me(Me.tableT_FQuos_S.業助名稱Column) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function Is員工姓名Null() As Boolean
                Return Me.IsNull(Me.tableT_FQuos_S.員工姓名Column)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub Set員工姓名Null()
                Me(Me.tableT_FQuos_S.員工姓名Column) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function Is幣別Null() As Boolean
                Return Me.IsNull(Me.tableT_FQuos_S.幣別Column)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub Set幣別Null()
                Me(Me.tableT_FQuos_S.幣別Column) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function Is聯絡人Null() As Boolean
                Return Me.IsNull(Me.tableT_FQuos_S.聯絡人Column)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub Set聯絡人Null()
                Me(Me.tableT_FQuos_S.聯絡人Column) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function IsSHNAMNull() As Boolean
                Return Me.IsNull(Me.tableT_FQuos_S.SHNAMColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub SetSHNAMNull()
                Me(Me.tableT_FQuos_S.SHNAMColumn) = Global.System.Convert.DBNull
            End Sub
        End Class
        
        '''<summary>
        '''Represents strongly named DataRow class.
        '''</summary>
        Partial Public Class tbwwordRow
            Inherits Global.System.Data.DataRow
            
            Private tabletbwword As tbwwordDataTable
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tabletbwword = CType(Me.Table,tbwwordDataTable)
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property DDNO() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletbwword.DDNOColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""tbwword""中列""DDNO""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletbwword.DDNOColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property SQDH() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletbwword.SQDHColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""tbwword""中列""SQDH""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletbwword.SQDHColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property DDRQ() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletbwword.DDRQColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""tbwword""中列""DDRQ""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletbwword.DDRQColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property KHJC() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletbwword.KHJCColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""tbwword""中列""KHJC""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletbwword.KHJCColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property LLR() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletbwword.LLRColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""tbwword""中列""LLR""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletbwword.LLRColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property KHDH() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletbwword.KHDHColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""tbwword""中列""KHDH""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletbwword.KHDHColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property KHCZ() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletbwword.KHCZColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""tbwword""中列""KHCZ""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletbwword.KHCZColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property KHDZ() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletbwword.KHDZColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""tbwword""中列""KHDZ""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletbwword.KHDZColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property YDRQ() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletbwword.YDRQColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""tbwword""中列""YDRQ""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletbwword.YDRQColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property MEMO() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletbwword.MEMOColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""tbwword""中列""MEMO""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletbwword.MEMOColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property SL() As Double
                Get
                    Try 
                        Return CType(Me(Me.tabletbwword.SLColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""tbwword""中列""SL""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletbwword.SLColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property FKFS() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletbwword.FKFSColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""tbwword""中列""FKFS""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletbwword.FKFSColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property DZR() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletbwword.DZRColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""tbwword""中列""DZR""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletbwword.DZRColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property CRTNAM() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletbwword.CRTNAMColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("表""tbwword""中列""CRTNAM""的值为 DBNull。", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletbwword.CRTNAMColumn) = value
                End Set
            End Property
            
        End Class
        
End Class

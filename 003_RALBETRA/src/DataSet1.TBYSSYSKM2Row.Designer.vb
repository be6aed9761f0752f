Option Strict Off
Option Explicit On

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TBYSSYSKM2Row
        Inherits Global.System.Data.DataRow
        
        Private tableTBYSSYSKM2 As TBYSSYSKM2DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KMMC() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.KMMCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““KMMC””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.KMMCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Y() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.YColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““Y””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.YColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EXP2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.EXP2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““EXP2””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.EXP2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EXP1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.EXP1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““EXP1””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.EXP1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TYPNAM() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.TYPNAMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““TYPNAM””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.TYPNAMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BMID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.BMIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““BMID””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.BMIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M11() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M11””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M12() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M12””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M21() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M21Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M21””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M22() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M22Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M22””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M31() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M31Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M31””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M31Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M32() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M32Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M32””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M32Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M41() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M41Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M41””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M41Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M42() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M42Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M42””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M42Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M51() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M51Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M51””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M51Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M52() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M52Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M52””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M52Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M61() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M61Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M61””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M61Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M62() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M62Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M62””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M62Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M71() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M71Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M71””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M71Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M72() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M72Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M72””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M72Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M81() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M81Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M81””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M81Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M82() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M82Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M82””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M82Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M91() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M91Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M91””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M91Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M92() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.M92Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““M92””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.M92Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MA1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.MA1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““MA1””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.MA1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MA2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.MA2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““MA2””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.MA2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MB1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.MB1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““MB1””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.MB1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MB2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.MB2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““MB2””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.MB2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MC1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.MC1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““MC1””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.MC1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MC2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.MC2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““MC2””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.MC2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MD1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.MD1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““MD1””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.MD1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MD2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.MD2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““MD2””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.MD2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ME1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.ME1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““ME1””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.ME1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ME2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.ME2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““ME2””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.ME2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT02() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.DAT02Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““DAT02””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.DAT02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HSWBMC() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.HSWBMCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““HSWBMC””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.HSWBMCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TYPBH() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.TYPBHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““TYPBH””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.TYPBHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DWRATE1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSSYSKM2.DWRATE1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSSYSKM2””中列““DWRATE1””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSSYSKM2.DWRATE1Column) = value
            End Set
        End Property
        
    End Class
    
End Class

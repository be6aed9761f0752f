Option Strict Off
Option Explicit On

Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TBYSMONEYRow
        Inherits Global.System.Data.DataRow
        
        Private tableTBYSMONEY As TBYSMONEYDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EMPNAM() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.EMPNAMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““EMPNAM””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.EMPNAMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property YER() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.YERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““YER””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.YERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HSTYP() As String
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.HSTYPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““HSTYP””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.HSTYPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT11234() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT11234Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT11234””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT11234Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT15678() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT15678Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT15678””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT15678Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT21234() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT21234Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT21234””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT21234Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT25678() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT25678Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT25678””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT25678Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT11() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT11Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT11””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT12() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT12Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT12””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT13() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT13Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT13””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT14() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT14Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT14””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT15() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT15Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT15””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT16() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT16Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT16””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT17() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT17Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT17””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT18() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT18Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT18””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT21() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT21Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT21””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT22() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT22Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT22””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT23() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT23Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT23””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT24() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT24Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT24””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT25() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT25Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT25””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT26() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT26Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT26””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT27() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT27Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT27””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT28() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT28Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT28””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT31() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT31Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT31””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT31Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT32() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT32Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT32””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT32Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT33() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT33Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT33””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT33Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAT34() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.DAT34Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““DAT34””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.DAT34Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property N() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.NColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““N””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.NColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Y() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTBYSMONEY.YColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表““TBYSMONEY””中列““Y””的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableTBYSMONEY.YColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBMNAMNull() As Boolean
            Return Me.IsNull(Me.tableTBYSMONEY.BMNAMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBMNAMNull()
            Me(Me.tableTBYSMONEY.BMNAMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEMPNAMNull() As Boolean
            Return Me.IsNull(Me.tableTBYSMONEY.EMPNAMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEMPNAMNull()
            Me(Me.tableTBYSMONEY.EMPNAMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsYERNull() As Boolean
            Return Me.IsNull(Me.tableTBYSMONEY.YERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetYERNull()
            Me(Me.tableTBYSMONEY.YERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHSTYPNull() As Boolean
            Return Me.IsNull(Me.tableTBYSMONEY.HSTYPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHSTYPNull()
            Me(Me.tableTBYSMONEY.HSTYPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDAT11234Null() As Boolean
            Return Me.IsNull(Me.tableTBYSMONEY.DAT11234Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDAT11234Null()
            Me(Me.tableTBYSMONEY.DAT11234Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDAT15678Null() As Boolean
            Return Me.IsNull(Me.tableTBYSMONEY.DAT15678Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDAT15678Null()
            Me(Me.tableTBYSMONEY.DAT15678Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDAT21234Null() As Boolean
            Return Me.IsNull(Me.tableTBYSMONEY.DAT21234Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDAT21234Null()
            Me(Me.tableTBYSMONEY.DAT21234Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDAT25678Null() As Boolean
            Return Me.IsNull(Me.tableTBYSMONEY.DAT25678Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDAT25678Null()
            Me(Me.tableTBYSMONEY.DAT25678Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDAT11Null() As Boolean
            Return Me.IsNull(Me.tableTBYSMONEY.DAT11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDAT11Null()
            Me(Me.tableTBYSMONEY.DAT11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDAT12Null() As Boolean
            Return Me.IsNull(Me.tableTBYSMONEY.DAT12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDAT12Null()
            Me(Me.tableTBYSMONEY.DAT12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDAT13Null() As Boolean
            Return Me.IsNull(Me.tableTBYSMONEY.DAT13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDAT13Null()
            Me(Me.tableTBYSMONEY.DAT13Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class

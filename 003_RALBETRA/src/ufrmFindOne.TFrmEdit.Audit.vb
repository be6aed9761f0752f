Imports SqlOleDb
Imports JalsaVio
Imports System.Data
Partial Public Class ufrmFindOne
    Partial Public Class TFrmEdit
        Implements Model.IEditForm
        ''' <summary>
        ''' These datasets are not used in the code shown here.
        ''' </summary>
        Friend Detds1 As DataSet
        Friend Detds2 As DataSet
        Friend Detds3 As DataSet
        Friend FormKind As Short
        ''' <summary>
        ''' Passed to initGridColumns when the result grid is built.
        ''' </summary>
        Friend MultiChkBox As Boolean
        ''' <summary>
        ''' Shown casts this to TextBox, so it must be one.
        ''' </summary>
        Friend StrbhControl As Control
        '档例如：外汇，只需要一身笔头不要二笔头…… 
        Friend MainAdpt As OleDbDataAdapter
        '主档对应的适配器
        Friend Mainsel As String = ""
        '主档查询字段名
        Friend Limitwhe As String = ""
        '可能的权限限制
        Friend Firstwhe As String = ""
        '第一次显示的条件
        Friend Buildwhe As String = ""
        '建立的主档查询条件
        Friend PrintRepName As String = ""
        '输出本笔单据时使用的报表名称


        Friend Buildord As String = ""
        '建立主档排序

        Friend HJ1_Stat, HJ2_Stat, HJ3_Stat, HJ4_Stat As Control   '环节状态

        ''' <summary>
        ''' Any of these may be Nothing. Shown attaches PHandler only to the ones that are set.
        ''' </summary>
        Friend HJ1_GH, HJ2_GH, HJ3_GH, HJ4_GH As Control   '环节处理人工号
        Friend HJ1_User, HJ2_User, HJ3_User, HJ4_User As Control   '环节处理人名字
        Friend HJ1_Date, HJ2_Date, HJ3_Date, HJ4_Date As Control   '环节处理日期

        ''' <summary>
        ''' For printing, each name serves both as the report source name and as the table looked up
        ''' in Mainds. An empty name leaves that detail out.
        ''' </summary>
        Friend prtdetTab1 As String = ""         '明细1表名打印用
        Friend prtdetTab2 As String = ""         '明细1表名打印用
        Friend prtdetTab3 As String = ""         '明细1表名打印用
        Friend prtdetTab4 As String = ""         '明细1表名打印用
        Friend prtdetTab5 As String = ""         '明细1表名打印用

        Friend repNam1 As String = ""         '明细1表名打印用
        Friend repNam2 As String = ""         '明细1表名打印用
        Friend repNam3 As String = ""         '明细1表名打印用
        Friend repNam4 As String = ""         '明细1表名打印用
        Friend repNam5 As String = ""         '明细1表名打印用
        Friend repfileNam1 As String = ""     '明细1报表名打印用
        Friend repfileNam2 As String = ""     '明细1报表名打印用
        Friend repfileNam3 As String = ""     '明细1报表名打印用
        Friend repfileNam4 As String = ""     '明细1报表名打印用
        Friend repfileNam5 As String = ""     '明细1报表名打印用
        ''' <summary>
        ''' Unless it is copying, AddData empties every edit container, so a copy keeps the current
        ''' values as the starting point. When oAddData succeeds, the record number becomes "0",
        ''' which SavData takes as needing a new number, and the state becomes bsNew.
        ''' </summary>
        Public Function AddData(ByVal blCopy As Boolean) As Boolean Implements Model.IEditForm.AddData
            Dim Frmtmp As Form = Form.ActiveForm
            ' The active MDI child of ufrmMain must be a ufrmFindOne, or this cast throws.
            Dim thisForm As ufrmFindOne = CType(My.Forms.ufrmMain.ActiveMdiChild, ufrmFindOne)
            If Not blCopy Then
                ClearControl(EditContain1)
                ClearControl(EditContain2)
                ClearControl(EditContain3)
                ClearControl(EditContain4)
                ClearControl(EditContain5)
            End If
            If thisForm.oAddData() Then
                thisForm.SysNoLabel.Text = "0"
                thisForm.BillState = TBillState.bsNew
                Return True
            End If
            Return False
        End Function

        ''' <summary>
        ''' Shows the event history of the current record; both arguments are unused and the record
        ''' comes from SysNoLabel. Example: "42" gives "(sysbh&lt;&gt;0) and (sysbh&lt;&gt;1) and
        ''' (sysbh=42)". For a new record, "0", no rows are shown. Always returns True.
        ''' </summary>
        Public Function LookFlow(ByVal modelBH As Long, ByVal intSYSBH As Long) As Boolean
            Dim Frmtmp As Form = Form.ActiveForm
            Dim thisForm As ufrmFindOne = CType(My.Forms.ufrmMain.ActiveMdiChild, ufrmFindOne)
            Dim showtipFrm As New ufrmShowtip
            showtipFrm.thisCheck = False
            showtipFrm.thisImport = False
            showtipFrm.thisCondition = False
            showtipFrm.thisFilter = ""
            showtipFrm.thisSql("dat 日期,empno 工号,empnam 姓名,shtyp 事件类别,eventstr 事件描述,myadvice 处理意见,sysbh", _
                               "(sysbh<>0) and (sysbh<>1) and (sysbh=" & _
                               thisForm.SysNoLabel.Text & ")", _
                               "order by dat") = "tbsysevent"
            showtipFrm.Tag = thisForm.Tag
            showtipFrm.ShowDialog()
            Return True
        End Function

        ''' <summary>
        ''' Opens cmsPop just below the given control and leaves visible only the items tagged A to
        ''' D. Every item must have a Tag, or ToString fails. Always returns True.
        ''' </summary>
        Public Function ChkData(ByVal conTmp As Control) As Boolean
            Dim Frmtmp As Form = Form.ActiveForm
            Dim thisForm As ufrmFindOne = CType(My.Forms.ufrmMain.ActiveMdiChild, ufrmFindOne)
            Dim locate As Point
            Dim n1 As Integer
            locate.X = 0
            locate.Y = conTmp.Height
            thisForm.cmsPop.Show(conTmp, locate)
            For n1 = 0 To thisForm.cmsPop.Items.Count - 1
                thisForm.cmsPop.Items(n1).Visible = False
                If thisForm.cmsPop.Items(n1).Tag.ToString.Trim = "A" Or _
                   thisForm.cmsPop.Items(n1).Tag.ToString.Trim = "B" Or _
                   thisForm.cmsPop.Items(n1).Tag.ToString.Trim = "C" Or _
                   thisForm.cmsPop.Items(n1).Tag.ToString.Trim = "D" Then
                    thisForm.cmsPop.Items(n1).Visible = True
                End If
            Next
            Return True
        End Function

        ''' <summary>
        ''' Works like ChkData but leaves visible only the items tagged E to H.
        ''' </summary>
        Public Function UnChkData(ByVal conTmp As Control) As Boolean
            Dim Frmtmp As Form = Form.ActiveForm
            Dim thisForm As ufrmFindOne = CType(My.Forms.ufrmMain.ActiveMdiChild, ufrmFindOne)
            Dim locate As Point
            Dim n1 As Integer
            locate.X = 0
            locate.Y = conTmp.Height
            thisForm.cmsPop.Show(conTmp, locate)
            For n1 = 0 To thisForm.cmsPop.Items.Count - 1
                thisForm.cmsPop.Items(n1).Visible = False
                If thisForm.cmsPop.Items(n1).Tag.ToString.Trim = "E" Or _
                   thisForm.cmsPop.Items(n1).Tag.ToString.Trim = "F" Or _
                   thisForm.cmsPop.Items(n1).Tag.ToString.Trim = "G" Or _
                   thisForm.cmsPop.Items(n1).Tag.ToString.Trim = "H" Then
                    thisForm.cmsPop.Items(n1).Visible = True
                End If
            Next
            Return True
        End Function

    End Class
End Class

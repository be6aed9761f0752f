' Builds the saved-query menu, the row-limit and first-page filters, and the shortcut popup for
' this form, using rows in tbsysfind and tbsysfindyh that belong to the current module and are
' assigned to the current employee. It also reloads the master grid when a saved query is clicked.
' getCommFind fills the menu with '常用' items whose Tag holds a SQL condition, then joins the '限制'
' conditions into edtForm.Limitwhe and the '首頁' conditions into edtForm.Firstwhe. EHandler later
' combines Mainsel, MGRDTAB, Limitwhe and the clicked Tag into one SELECT and refills the MASTTAB
' table. Both methods reuse the shared pubRead1 reader and the pubStrTmp1 buffer.
Imports JalsaVio.sysUtils

Partial Public Class ufrmTabOne
    Inherits JalsaVio.ufrmCommon

#Region "方法"
#Region "經常使用"
    Private Sub getCommFind(ByVal mm As ToolStripMenuItem)
        Dim strSql As String
        Dim mms As ToolStripItem

        ' Returns only the '常用' rows of this module whose findnam appears in tbsysfindyh for the
        ' current employee.
        strSql = "select findnam,findsql from tbsysfind where (modbh=" & AddYh(myhashTab("BH").ToString, 3) & ") and (findtyp=N'常用') and (findnam in (select findnam from tbsysfindyh where gh=N" & AddYh(pubEmpNo, 3) & "))"
        ExecSQL(strSql, True, pubRead1, True, Nothing)
        Do While (pubRead1.Read)
            ' Each row's name becomes the menu text, and its findsql is kept in Tag so EHandler
            ' can add it as a condition.
            mms = mm.DropDownItems.Add(readValue(pubRead1.GetValue(0), ""))
            mms.Tag = readValue(pubRead1.GetValue(1), "")
            AddHandler mms.Click, AddressOf EHandler
        Loop
        '限制
        pubStrTmp1 = ""
        strSql = "select findnam,findsql from tbsysfind where (modbh=" & AddYh(myhashTab("BH").ToString, 3) & ") and (findtyp=N'限制') and (findnam in (select findnam from tbsysfindyh where gh=N" & AddYh(pubEmpNo, 3) & "))"
        ExecSQL(strSql, True, pubRead1, True, Nothing)
        Do While (pubRead1.Read)
            pubStrTmp1 = returnStr(pubStrTmp1.ToString.Trim = "", "", pubStrTmp1 & " and ")
            pubStrTmp1 = pubStrTmp1 & readValue(pubRead1.GetValue(1), "")
        Loop
        edtForm.Limitwhe = returnStr(pubStrTmp1.ToString.Trim = "", "(1=1)", "(" & pubStrTmp1 & ")")
        ' The module's DEFWHERE is ANDed after the limit conditions, so it applies even when no
        ' '限制' rows exist.
        edtForm.Limitwhe = edtForm.Limitwhe & returnStr(myhashTab("DEFWHERE").ToString.Trim = "", "", " and " & (myhashTab("DEFWHERE").ToString.Trim))
        ' The placeholders are replaced with quote-escaped values of the current user. Only @EmpNo
        ' and @EMPNO are handled here, while EHandler also handles @EmpNO.
        edtForm.Limitwhe = edtForm.Limitwhe.Replace("@EmpNo", SqlText(pubEmpNo))
        edtForm.Limitwhe = edtForm.Limitwhe.Replace("@EMPNO", SqlText(pubEmpNo))
        edtForm.Limitwhe = edtForm.Limitwhe.Replace("@EmpNam", SqlText(pubEmpNam))
        edtForm.Limitwhe = edtForm.Limitwhe.Replace("@DepNo", SqlText(pubDepNo))
        edtForm.Limitwhe = edtForm.Limitwhe.Replace("@DepNam", SqlText(pubDepNam))
        edtForm.Limitwhe = edtForm.Limitwhe.Replace("@DepId", SqlText(pubDepId))

        '首頁
        pubStrTmp1 = ""
        strSql = "select findnam,findsql from tbsysfind where (modbh=" & AddYh(myhashTab("BH").ToString, 3) & ") and (findtyp=N'首頁') and (findnam in (select findnam from tbsysfindyh where gh=N" & AddYh(pubEmpNo, 3) & "))"
        ExecSQL(strSql, True, pubRead1, True, Nothing)
        Do While (pubRead1.Read)
            pubStrTmp1 = returnStr(pubStrTmp1.ToString.Trim = "", "", pubStrTmp1 & " and ")
            pubStrTmp1 = pubStrTmp1 & readValue(pubRead1.GetValue(1), "")
        Loop
        ' Built the same way as Limitwhe, but without DEFWHERE and without placeholder
        ' substitution.
        edtForm.Firstwhe = returnStr(pubStrTmp1.ToString.Trim = "", "(1=1)", "(" & pubStrTmp1 & ")")

        '快捷菜單
        pubStrTmp1 = ""
        ' Clearing first keeps a second call from adding duplicate popup items.
        cmsPop.Items.Clear()
        strSql = "select findnam from tbsysfindyh where (bh=" & AddYh(myhashTab("BH").ToString, 3) & ") and (gh=N" & AddYh(pubEmpNo, 3) & ") and ((findnam=N'A') or (findnam=N'B') or (findnam=N'C') or (findnam=N'D') or (findnam=N'U'))"
        ExecSQL(strSql, True, pubRead1, True, Nothing)
        Do While (pubRead1.Read)
            ' Each assigned letter adds a pair of items, but only when the matching HJn_HJNAM is
            ' non-empty. The first item goes to EHandlerSH1 tagged with the letter, and the second
            ' goes to EHandlerSH2 tagged with its partner (A→E, B→F, C→G, D→H, U→V).
            If (readValue(pubRead1.GetValue(0), "") = "A") And (Not readValue(myhashTab("HJ1_HJNAM"), "") = "") Then
                mms = cmsPop.Items.Add(readValue(myhashTab("HJ1_CZNAM"), ShowTyp))
                AddHandler mms.Click, AddressOf EHandlerSH1
                mms.Tag = "A"
                mms = cmsPop.Items.Add(readValue(myhashTab("HJ1_CZNAM_F"), ShowTyp))
                AddHandler mms.Click, AddressOf EHandlerSH2
                mms.Tag = "E"
            ElseIf (readValue(pubRead1.GetValue(0), "") = "B") And (Not readValue(myhashTab("HJ2_HJNAM"), "") = "") Then
                mms = cmsPop.Items.Add(readValue(myhashTab("HJ2_CZNAM"), ShowTyp))
                AddHandler mms.Click, AddressOf EHandlerSH1
                mms.Tag = "B"
                mms = cmsPop.Items.Add(readValue(myhashTab("HJ2_CZNAM_F"), ShowTyp))
                AddHandler mms.Click, AddressOf EHandlerSH2
                mms.Tag = "F"
            ElseIf (readValue(pubRead1.GetValue(0), "") = "C") And (Not readValue(myhashTab("HJ3_HJNAM"), "") = "") Then
                mms = cmsPop.Items.Add(readValue(myhashTab("HJ3_CZNAM"), ShowTyp))
                AddHandler mms.Click, AddressOf EHandlerSH1
                mms.Tag = "C"
                mms = cmsPop.Items.Add(readValue(myhashTab("HJ3_CZNAM_F"), ShowTyp))
                AddHandler mms.Click, AddressOf EHandlerSH2
                mms.Tag = "G"
            ElseIf (readValue(pubRead1.GetValue(0), "") = "D") And (Not readValue(myhashTab("HJ4_HJNAM"), "") = "") Then
                mms = cmsPop.Items.Add(readValue(myhashTab("HJ4_CZNAM"), ShowTyp))
                AddHandler mms.Click, AddressOf EHandlerSH1
                mms.Tag = "D"
                mms = cmsPop.Items.Add(readValue(myhashTab("HJ4_CZNAM_F"), ShowTyp))
                AddHandler mms.Click, AddressOf EHandlerSH2
                mms.Tag = "H"
            ElseIf (readValue(pubRead1.GetValue(0), "") = "U") And (Not readValue(myhashTab("HJ5_HJNAM"), "") = "") Then
                mms = cmsPop.Items.Add(readValue(myhashTab("HJ5_CZNAM"), ShowTyp))
                AddHandler mms.Click, AddressOf EHandlerSH1
                mms.Tag = "U"
                mms = cmsPop.Items.Add(readValue(myhashTab("HJ5_CZNAM_F"), ShowTyp))
                AddHandler mms.Click, AddressOf EHandlerSH2
                mms.Tag = "V"
            End If
        Loop

    End Sub
#End Region

    ''' <summary>
    ''' This base version returns an empty string for every input; being Overridable, a derived form
    ''' can return something else.
    ''' </summary>
    Friend Overridable Function getImpcond(ByVal intflag As Integer, Optional ByVal strSour As String = "", Optional ByVal strDest As String = "") As String
        Return ""
    End Function
    ''' <summary>
    ''' Nothing becomes an empty string, and single quotes are doubled (O'Neil → O''Neil), so a
    ''' value put into a quoted placeholder stays inside its SQL literal.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        If value Is Nothing Then Return ""
        Return value.ToString().Replace("'", "''")
    End Function
    Private Sub EHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A blank Mainsel selects every column with "*".
        pubStrTmp1 = "select " & returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) & " from " & myhashTab("MGRDTAB") & " where (1=1) "
        pubStrTmp1 = pubStrTmp1 & returnStr(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe)
        ' sender.tag is read late-bound. It holds the findsql stored by getCommFind, and a blank
        ' tag adds no condition.
        pubStrTmp1 = pubStrTmp1 & returnStr(sender.tag.ToString.Trim = "", "", " and (" & sender.tag.ToString.Trim & ")")
        ' The substitution runs again because the Tag text is still raw, while Limitwhe was
        ' already substituted.
        pubStrTmp1 = pubStrTmp1.Replace("@EmpNo", SqlText(pubEmpNo))
        pubStrTmp1 = pubStrTmp1.Replace("@EMPNO", SqlText(pubEmpNo))
        pubStrTmp1 = pubStrTmp1.Replace("@EmpNO", SqlText(pubEmpNo))
        pubStrTmp1 = pubStrTmp1.Replace("@EmpNam", SqlText(pubEmpNam))
        pubStrTmp1 = pubStrTmp1.Replace("@DepNo", SqlText(pubDepNo))
        pubStrTmp1 = pubStrTmp1.Replace("@DepNam", SqlText(pubDepNam))
        pubStrTmp1 = pubStrTmp1.Replace("@DepId", SqlText(pubDepId))
        edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1
        ' The table is cleared before Fill so that the old query's rows do not remain alongside
        ' the new ones.
        edtForm.Mainds.Tables.Item(myhashTab("MASTTAB")).Clear()
        edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
    End Sub

#End Region


End Class

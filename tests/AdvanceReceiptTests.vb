Imports System.Reflection
Imports RALBETRA

' Advance receipts (ufrmCwys, module 110200) with the department picker ufrmTreedlg, and bills of
' materials (ufrmDefine, module 110300), opened from the menu. Customer 0001 甲公司 pays in USD
' (rate 0.16); product P01 has the materials M01 and M02.
Public Class AdvanceReceiptTests
    Implements IDisposable

    ''' <summary>
    ''' The screen under test. Each test sets it through Open, and Box, Pop and the grid lookups all
    ''' read from it, so none of them can run before Open.
    ''' </summary>
    Private frm As Form

    ''' <summary>
    ''' Seeds three things before any screen opens: customer 0001 with currency USD, the USD row of
    ''' tbsystyp whose SHOW holds the 0.16 rate, and product P01 with the materials M01 and M02.
    ''' </summary>
    Public Sub New()
        Db.Load("INSERT INTO Customers (SYSBH, 客戶編號, 客戶簡稱, 客戶全稱, 幣別, BLSTATE) VALUES (1, '0001', N'甲公司', N'甲公司全称', 'USD', N'正常')",
                "INSERT INTO tbsystyp (BH, KIND, VAL, MEMO, `SHOW`) VALUES ('BB001', N'币别', N'美元', 'USD', '0.16')",
                "INSERT INTO products (SYSBH, 料品編號, 料品名稱, 產品類型, 交易單位) VALUES (1, 'P01', N'书桌', N'成品', N'张'), (2, 'M01', N'桌面板', N'材料', N'块'), (3, 'M02', N'螺丝', N'材料', N'个')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Stop()
    End Sub

    ''' <summary>
    ''' Starts the program as SYS01 before opening the menu entry. That user's name, 管理员, is what
    ''' the tests later expect as the confirmer in QRNAM and as the person picked by 員工編號.
    ''' </summary>
    Private Sub Open(menu As String)
        Program.Start("SYS01")
        frm = Program.Open(menu)
    End Sub

    ' Picks in ufrmShowtip the row whose column col holds value.
    Private Function Pick(col As String, value As String) As Action(Of Form)
        ' Returns an answer instead of acting at once, so it is passed to Run together with the
        ' action that opens the picker. First throws when no row holds value, which fails the test
        ' inside the dialog.
        Return Loaded(Sub(f)
                          Dim g = Ctl(Of DataGridView)(f, "dgvData")
                          ' Making the matched cell current selects the row that btnImp takes. The
                          ' cell is compared through CStr, so value must equal the cell's text
                          ' form exactly.
                          g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(col).Value) = value).Cells(col)
                          Ctl(Of Button)(f, "btnImp").PerformClick()
                      End Sub)
    End Function

    Private Sub Click(name As String)
        ' Raises OnClick directly instead of calling PerformClick, so the handler runs for any
        ' control, not only Buttons. Pump(50) follows before the caller reads the screen.
        Raise(Box(name), "OnClick", EventArgs.Empty)
        Pump(50)
    End Sub

    Private Function Box(name As String) As Control
        Return Ctl(Of Control)(frm, name)
    End Function

    Private Function Pop(tag As String) As List(Of String)
        ' cmsPop is read by reflection as a non-public instance property. If no such property
        ' exists, GetProperty returns Nothing and the GetValue call fails.
        Dim menu = CType(frm.GetType.GetProperty("cmsPop", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), ContextMenuStrip)
        ' The item is matched by Tag, not text. The tests use A to approve and B to confirm, and
        ' the list holds the messages shown while the click runs.
        Return Run(Sub() menu.Items.Cast(Of ToolStripItem).First(Function(i) CStr(i.Tag) = tag).PerformClick())
    End Function

    Private Function Scalar(sql As String) As String
        ' CONCAT_WS joins several columns into one value, so a single assertion checks a whole row
        ' as text.
        Return sysUtils.readValue(Db.Scalar(sql))
    End Function

    Private Sub Kind(hslb As String)
        ' Picks the accounting kind by its item text. The kind decides what the txtHSNAM
        ' double-click opens: the department tree for 部门, a picker keyed by 编号 for 客户, and one
        ' keyed by 員工編號 for 个人.
        CType(Box("cmbHSLB"), ComboBox).SelectedItem = hslb
    End Sub

    <Fact>
    Public Sub ADepartmentsAdvanceIsPickedFromTheTreeSavedApprovedInTwoStepsAndShownAsRemaining()
        Open("预收单")
        Assert.Equal("预收单", frm.Text)
        ' The first bill of an empty table is numbered with today's year and month followed by
        ' 0001.
        Assert.Equal(Today.ToString("yyyyMM") & "0001", Box("txtBH").Text)
        Kind("部门")
        Dim nodes As String() = Nothing
        ' The double-click is raised inside Run so that the Loaded answer handles the tree dialog
        ' it opens. nodes is filled inside that answer and checked once Run returns.
        Run(Sub() Raise(Box("txtHSNAM"), "OnDoubleClick", EventArgs.Empty),
            Loaded(Sub(f)
                       Dim tree = Ctl(Of TreeView)(f, "tvData")
                       nodes = {tree.Nodes(0).Text, tree.Nodes(0).Nodes(0).Text}
                       ' The root's first child, shown as [1]管理部, is the one taken; its bracketed
                       ' code becomes txtHSID 1.
                       tree.SelectedNode = tree.Nodes(0).Nodes(0)
                       Ctl(Of Button)(f, "btnOk").PerformClick()
                   End Sub))
        Assert.Equal({"[0]公司", "[1]管理部"}, nodes)
        ' A department gets RMB at rate 1, so the base amount equals the amount typed: 500 in
        ' gives BBJE 500.0000.
        Assert.Equal({"管理部", "1", "RMB", "1"}, {Box("txtHSNAM").Text, Box("txtHSID").Text, Box("txtBB").Text, Box("txtHL").Text})
        Box("txtWBJE").Text = "500"
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
        ' The save leaves the receipt 未审核 and 未确认; neither step runs on save.
        Assert.Equal("部门|1|500.0000|未审核|未确认", Scalar("SELECT CONCAT_WS('|', HSLB, HSID, BBJE, SHZT, QRZT) FROM TBCWFKD WHERE DB=2"))
        ' Confirming needs the approval first; each step writes its state and who did it.
        Assert.Equal({"处理被取消:违背操作规则！"}, Pop("B"))
        Pop("A")
        Pop("B")
        Assert.Equal("已审核|已确认|管理员", Scalar("SELECT CONCAT_WS('|', SHZT, QRZT, QRNAM) FROM TBCWFKD"))
        ' Tab 2 holds dgvYFK, the remaining advances. The pump lets the tab load before its rows
        ' are read.
        CType(Box("tcMain"), TabControl).SelectedIndex = 2
        Pump(50)
        Dim remaining = Ctl(Of DataGridView)(frm, "dgvYFK")
        ' The new-row placeholder is skipped, and YFKE is formatted without decimals so that
        ' 500.0000 compares as 500.
        Assert.Equal("管理部 500", String.Join(",", remaining.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells("HSNAM").Value & " " & CDec(r.Cells("YFKE").Value).ToString("0"))))
    End Sub

    <Fact>
    Public Sub ACustomersAdvanceTakesItsCurrencyAndRateAndIsApproved()
        Open("预收单")
        Kind("客户")
        Run(Sub() Raise(Box("txtHSNAM"), "OnDoubleClick", EventArgs.Empty), Pick("编号", "0001"))
        Assert.Equal({"甲公司", "1", "USD", "0.16"}, {Box("txtHSNAM").Text, Box("txtHSID").Text, Box("txtBB").Text, Box("txtHL").Text})
        Box("txtWBJE").Text = "100"
        ' 625 is the typed 100 divided by the rate: 100 / 0.16 = 625. So this screen converts
        ' foreign to base by division.
        Assert.Equal("625", Box("txtBBJE").Text)
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
        Pop("A")
        Assert.Equal("客户|1|USD|100.0000|625.0000|已审核", Scalar("SELECT CONCAT_WS('|', HSLB, HSID, BB, WBJE, BBJE, SHZT) FROM TBCWFKD"))
        ' Confirmed, the advance is the customer's remaining balance in the next receipt's picker.
        Pop("B")
        ' After btnAdd the kind is chosen again before the picker is opened for the second
        ' receipt.
        Click("btnAdd")
        Kind("客户")
        Run(Sub() Raise(Box("txtHSNAM"), "OnDoubleClick", EventArgs.Empty), Pick("编号", "0001"))
        ' The confirmed 100 appears in txtTZJE as this customer's remaining advance. Val reads it
        ' whatever decimals are shown.
        Assert.Equal(100.0, Val(Box("txtTZJE").Text))
        Box("txtWBJE").Text = "50"
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
        ' A double click on the first receipt's row in the list opens it.
        Dim list = Ctl(Of DataGridView)(frm, "dgvView")
        ' Of the two saved receipts, only the first has WBJE 100; double-clicking its name cell
        ' reloads it with its own number.
        DoubleClickCell(list, list.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("WBJE").Value) = "100").Cells("HSNAM"))
        Assert.Equal({Today.ToString("yyyyMM") & "0001", "100"}, {Box("txtBH").Text, CDec(Box("txtWBJE").Text).ToString("0")})
    End Sub

    <Fact>
    Public Sub APersonsAdvanceIsDeletedAndOneWithoutAPickedAccountingItemIsRefused()
        Open("预收单")
        Kind("个人")
        ' Picking SYS01 by 員工編號 brings the name 管理员 and the id 102.
        Run(Sub() Raise(Box("txtHSNAM"), "OnDoubleClick", EventArgs.Empty), Pick("員工編號", "SYS01"))
        Assert.Equal({"管理员", "102"}, {Box("txtHSNAM").Text, Box("txtHSID").Text})
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
        ' Dialogs.Yes answers the confirmation, so both the question and the completion message
        ' come back, in that order.
        Assert.Equal({"确定要删除？", "已经完成删除!"}, Run(Sub() Click("Button2"), Dialogs.Yes))
        Click("btnAdd")
        Kind("个人")
        Run(Sub() Raise(Box("txtHSNAM"), "OnDoubleClick", EventArgs.Empty), Pick("員工編號", "SYS01"))
        ' A name typed over the picked one drops its id.
        Box("txtHSNAM").Text = "张三"
        ' Typing over the picked name clears the id, so the save is refused.
        Assert.Equal({"编号及核算项目必填！"}, Run(Sub() Click("Button1")))
        ' The table is empty: the first receipt was deleted and the second was refused.
        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM TBCWFKD"))
    End Sub

    ' Enters a material by its code and quantity and adds it to the product's lines.
    Private Function AddMaterial(code As String, qty As String) As List(Of String)
        ' The code goes into TextBox5, and Enter there looks the material up. TextBox11 then takes
        ' the quantity and btnAddlp2 adds the line. All three steps run inside Run, so a refusal
        ' such as the duplicate message is returned.
        Box("TextBox5").Text = code
        Return Run(Sub()
                       Raise(Box("TextBox5"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
                       Box("TextBox11").Text = qty
                       Click("btnAddlp2")
                   End Sub)
    End Function

    <Fact>
    Public Sub AProductsBillOfMaterialsIsSavedWithTwoMaterialsAndCannotBeDeleted()
        Open("BOM材料清单")
        Assert.Equal("BOM材料清单", frm.Text)
        Dim grid = Ctl(Of DataGridView)(frm, "dgvView")
        ' Double-clicking P01's name cell loads that product as the header whose materials are
        ' edited.
        DoubleClickCell(grid, grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("料品編號").Value) = "P01").Cells("料品名稱"))
        Assert.Empty(AddMaterial("M01", "1"))
        ' The code looks the material up; a repeated one is refused.
        Assert.Empty(AddMaterial("M02", "8"))
        Assert.Equal({"不要重复录入！"}, AddMaterial("M02", "8"))
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
        ' PID=1 is P01's SYSBH from the seed. NUM is stored with five decimals.
        Assert.Equal("M01:桌面板:1.00000,M02:螺丝:8.00000", Scalar("SELECT GROUP_CONCAT(CONCAT_WS(':', BH, NAM, NUM) ORDER BY BH) FROM vTbsysbom_ WHERE PID=1 AND GRPUSRID=1"))
        ' The delete is refused even after confirmation; the count that follows shows the product
        ' and both lines kept.
        Assert.Equal({"确定要删除？", "操作违规:删除操作未能完成!"}, Run(Sub() Click("Button2"), Dialogs.Yes))
        Assert.Equal("1|2", Scalar("SELECT CONCAT_WS('|', (SELECT COUNT(*) FROM products WHERE SYSBH=1), (SELECT COUNT(*) FROM vTbsysbom_))"))
        ' A line's quantity typed anew and another line deleted are saved.
        Dim lines = Ctl(Of DataGridView)(frm, "dgvMain")
        ' TypeCell changes M02's quantity from 8 to 6; after the save NUMP38 still holds the 8.
        TypeCell(lines, lines.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("BH").Value) = "M02").Index, "NUM", "6")
        Dim m01 = lines.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("BH").Value) = "M01")
        lines.CurrentCell = m01.Cells("BH")
        m01.Selected = True
        ' ProcessDeleteKey is the grid's non-public Delete-key handler. It is invoked by
        ' reflection with M01 both current and selected, so that row goes as it would on a Delete
        ' keypress.
        lines.GetType.GetMethod("ProcessDeleteKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lines, {Keys.Delete})
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
        Assert.Equal("M02:6.00000:8.00000", Scalar("SELECT GROUP_CONCAT(CONCAT_WS(':', BH, NUM, NUMP38)) FROM vTbsysbom_"))
    End Sub

    <Fact>
    Public Sub ANewHeaderNeedsAProductAndTheCustomerIsPickedAndTheBomPanelToggled()
        Open("BOM材料清单")
        Click("btnAdd")
        ' A new header starts without a product code and with the user in TextBox38. Button1
        ' refuses until a product is set.
        Assert.Equal({"", "SYS01"}, {Box("txtBH").Text, Box("TextBox38").Text})
        Assert.Equal({"不能执行此项操作！"}, Run(Sub() Click("Button1")))
        Run(Sub() Raise(Box("txtKHBH"), "OnDoubleClick", EventArgs.Empty), Pick("客戶編號", "0001"))
        ' The customer picker puts the code in the text and the customer's SYSBH, 1, in Tag.
        Assert.Equal({"0001", "1"}, {Box("txtKHBH").Text, CStr(Box("txtKHBH").Tag)})
        CType(Box("tcMain"), TabControl).SelectedIndex = 1
        Dim shown = Box("pnlBom").Visible
        ' Comparing against the state read just before shows a toggle whichever way pnlBom
        ' started.
        Raise(Box("dgvMain"), "OnDoubleClick", EventArgs.Empty)
        Assert.NotEqual(shown, Box("pnlBom").Visible)
    End Sub
End Class

' Drives a point-of-sale screen for returning sold items. Load fills the unit and warehouse lists
' for the current language and reads the discount row, registry settings, system options and local
' currency into form fields and shared variables. Shown loads the user's permission string and
' then BuildRoomsPlan, which adds one button per active item group of the branch. Clicking a group
' runs ClickRooms, which rebuilds the item buttons in PanelItem from the TbI table and wires each
' to CmbItemNoAdd. When TxtReturnNo holds an invoice number, only items from that invoice are
' offered.
Imports System.Data.SqlClient
Imports System.IO
Imports Classes
Partial Public Class FrmSalesInvoicesReturnPos
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents PanelItem As System.Windows.Forms.Panel
    Friend WithEvents PanelGroup As System.Windows.Forms.Panel
    Friend WithEvents CmbItemName As System.Windows.Forms.ComboBox
    Friend WithEvents CmbItemNo As System.Windows.Forms.ComboBox
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
    Friend WithEvents PriceS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents St As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SGroNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' TbG holds the group rows behind PanelGroup's buttons, and TbI holds the item rows of the
    ''' group clicked last. Each build clears and refills these tables, so they are reused rather
    ''' than recreated, and their adapters are replaced on every query.
    ''' </summary>
    Dim TbG As New DataTable
    Dim AdG As SqlDataAdapter
    Dim cmdG As SqlCommandBuilder
    Dim TbI As New DataTable
    Dim AdI As SqlDataAdapter
    Dim cmdI As SqlCommandBuilder
    ''' <summary>
    ''' These strings are filled from the registry by GetScaleSetting. When ZPortNo is missing,
    ''' PortNo becomes "" and the other serial-port fields are not read, so they keep Nothing.
    ''' </summary>
    Dim ParityNo As String
    Dim DataBit As String
    Dim StopBit As String
    Dim HandShaking As String
    Dim MSGWelcome As String
    Dim PortNo As String
    Dim Speed As String
    Dim BarCodeAdd As String
    Dim RoomNo As String
    Dim SMSSend As String
    Dim POSFlag As String
    Dim PosCode As String
    Dim TotalPriceCategory As String
    Dim Weight As String
    Dim CheckDigit As String
    Dim WeightTax As String
    ''' <summary>
    ''' Indexes 0 to 2 are set by DisplayDiscount from the SettingSystem row whose StatsCardNo is 0.
    ''' They hold the percent, the minimum amount and TypeCardNo, each passed through Val.
    ''' </summary>
    Dim objDis(3) As Object
    ''' <summary>
    ''' Load replaces this array with whatever GetEmailCompany returns, so its declared size has no
    ''' effect.
    ''' </summary>
    Dim ObInformation(4) As Object
    Dim CloseOrder As String
    Dim DisUser As String
    Dim PrintAuto As String
    Dim NameCompany As String
    Dim X As Boolean = True
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim TbU As New DataTable
    Dim AdU As SqlDataAdapter
    Dim cmdU As SqlCommandBuilder
    Dim RWG As Integer = 0
    Dim RUG As Integer = 0
    Dim RWI As Integer = 0
    Dim RUI As Integer = 0
    ' The customer display's port settings and the scale label's parts, the sold order's type and
    ' department, and the receipt's parameters.
    Dim ParitySelected As IO.Ports.Parity
    Dim DataSelected As Integer
    Dim StopSelected As IO.Ports.StopBits
    Dim PosCodeValue, TotalPriceCategoryValue, WeightValue, CheckDigitValue As String
    Dim TyOrder As String = "0"
    Dim DepartmentID As String = "0"
    Dim paramFields As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose sits in Finally, so the form's own resources are still released if
            ' disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub FrmSalesInvoicesReturnPos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ObInformation = Clsmain.GetEmailCompany()
        ' Only "ar-Sa" and "en-Us" are handled. Any other language leaves both combos unfilled and
        ' NameCompany as Nothing.
        If currentLanguage = "ar-Sa" Then

            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
            NameCompany = Clsmain.GetEnter2("CompanyInformation", "CINameArb") & vbCrLf & Clsmain.GetCampanyData

        ElseIf currentLanguage = "en-Us" Then

            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            NameCompany = Clsmain.GetEnter2("CompanyInformation", "CINameEng") & vbCrLf & Clsmain.GetCampanyData

        End If

        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName)
        DisUser = Clsmain.DiscountUser(UserLoginID, "DiscountCash", 0)
        DisplayDiscount()
        GetScaleSetting()
        ' GetOptions sets Price3D, and the grid's money columns are formatted from that value.
        GetOptions()
        GetCurrency()
        ' Wrapping lets long item names use several lines within a cell instead of being cut off.
        DGVINVOICE.Columns("CmbItemNameD").DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView2.Columns("ItemNameU").DefaultCellStyle.WrapMode = DataGridViewTriState.True

    End Sub
    ''' <summary>
    ''' Takes the first Currency row with LocalOrForiegn=0 and copies its name, part and code into
    ''' shared variables, using the Arabic or English columns. If no row matches, those variables
    ''' keep their earlier values. The block has no Catch, so a query failure reaches the Load
    ''' handler after Finally releases the command, reader and connection.
    ''' </summary>
    Sub GetCurrency()
        Dim ConnectionSql As New SqlClient.SqlConnection
        ConnectionSql.ConnectionString = SqlConstring
        Dim Command As SqlClient.SqlCommand
        Command = New SqlClient.SqlCommand
        Command.Connection = ConnectionSql
        Dim Reader As SqlClient.SqlDataReader
        Try
        ConnectionSql.Open()
        Command.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Reader = Command.ExecuteReader
        If Reader.Read Then
            If currentLanguage = "ar-Sa" Then
                CurrName = Reader("CurrencyName")
                PartCurr = Reader("CurrencyPart")
                CurrCode = Reader("CurrencyCode")

            ElseIf currentLanguage = "en-Us" Then
                CurrName = Reader("CurrencyNameEng")
                PartCurr = Reader("CurrencyPartEng")
                CurrCode = Reader("CurrencyCodeEng")

            End If
        End If
        Finally
        Command.Dispose()
        If Reader IsNot Nothing Then Reader.Close()
        ConnectionSql.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Val turns a blank or DBNull-derived "" into 0, so empty setting columns give zero values.
    ''' Any exception is swallowed, and objDis then keeps its previous contents.
    ''' </summary>
    Public Sub DisplayDiscount()
        Try
            ObIn(0) = 0
            ObIn(1) = 0
            ObIn(2) = 2
            Dim ConnectionSql As New SqlClient.SqlConnection
            ConnectionSql.ConnectionString = SqlConstring
            Dim Command As SqlClient.SqlCommand
            Command = New SqlClient.SqlCommand
            Command.Connection = ConnectionSql
            ConnectionSql.Open()
            Command.CommandText = "Select * from SettingSystem where StatsCardNo=0"

            Dim Reader As SqlClient.SqlDataReader
            Reader = Command.ExecuteReader
            If Reader.Read Then
                objDis(0) = Val(Reader("DisPercent").ToString())
                objDis(1) = Val(Reader("MinAmount").ToString())
                objDis(2) = Val(Reader("TypeCardNo").ToString())

            End If
            Reader.Close()
            ConnectionSql.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads the first row of SettingSystem, which has no filter, into shared option fields. It
    ''' then sets the number of decimals on four grid columns. An exception closes the connection
    ''' and skips those formats, so the columns keep their designer formats.
    ''' </summary>
    Sub GetOptions()
        Dim ConnectionSql As New SqlClient.SqlConnection
        Try
            ConnectionSql.ConnectionString = SqlConstring
            Dim Command As SqlClient.SqlCommand
            Command = New SqlClient.SqlCommand
            Command.Connection = ConnectionSql
            ConnectionSql.Open()
            Command.CommandText = "Select * from SettingSystem"

            Dim Reader As SqlClient.SqlDataReader
            Reader = Command.ExecuteReader
            If Reader.Read Then
                CalnderID = Val(Reader("TypeCalendarNo").ToString())

                BarCodeAdd = Reader("BarcodeInvoice").ToString()
                SMSSend = Reader("SendSMSCusto").ToString()
                RoomNo = Reader("TableInvoice").ToString()
                CloseOrder = Reader("CashierUnder").ToString()
                PrintAuto = Reader("ChSelectPrint").ToString()
                Price3 = Reader("PriceDeci")
                ' The decimal count is the length of PriceDeci minus two. For example, "0.000" has
                ' length 5, which gives 3 and the format "N3".
                Price3D = Val(Len(Price3)) - 2
            End If
            Reader.Close()
            ConnectionSql.Close()
            DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("DiscountDetails").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("TaxDetails").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D

        Catch ex As Exception
            ConnectionSql.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates one 75x60 button per active group of the current branch, in GroupIndex order, with
    ''' three buttons to a row. Because the WHERE tests GroupOrder columns, groups with no matching
    ''' GroupOrder row are dropped despite the LEFT JOIN.
    ''' </summary>
    Private Sub BuildRoomsPlan()
        DataGridView2.Visible = False
        Dim Row As Integer
        Dim Col As Integer
        Dim colm As Short = 69
        Dim Row1 As Short = 66
        Dim btnAddRooms As Button
        Dim c1 As Short
        Dim r1 As Short = 1
        AdG = New SqlDataAdapter("SELECT  dbo.MainData.MDCode,  dbo.MainData.MName,dbo.MainData.MNameEng FROM         dbo.MainData LEFT OUTER JOIN   dbo.GroupOrder ON dbo.MainData.MDCode = dbo.GroupOrder.MDCodeGroup WHERE     (dbo.MainData.MFrmValue = 2) AND (dbo.MainData.MNotes <> N'1')  AND (dbo.GroupOrder.Active=1) and  (dbo.GroupOrder.BranchID=@BranchID) ORDER BY GroupIndex", SqlConstring)
        AdG.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        cmdG = New SqlCommandBuilder(AdG)
        TbG.Clear()
        AdG.Fill(TbG)
        Row = 1
        Col = 1
        c1 = 3
        ' c1 marks the next index that starts a row. For example, items 0 to 2 sit at x=1, 78 and
        ' 155 on y=1, and item 3 moves to y=62, x=1.
        For i As Integer = 0 To TbG.Rows.Count - 1
            If i = c1 Then
                Row = Row + 61
                Col = 1
                c1 = c1 + 3
            End If
            btnAddRooms = New Button
            btnAddRooms.AutoSize = False
            btnAddRooms.Size = New Point(75, 60)
            ' The button's Name carries the group's MDCode, and ClickRooms reads it back to pick
            ' the items.
            btnAddRooms.Name = TbG.Rows(i).Item("MDCode").ToString
            If currentLanguage = "ar-Sa" Then
                btnAddRooms.Text = TbG.Rows(i).Item("MName").ToString
            ElseIf currentLanguage = "en-Us" Then
                btnAddRooms.Text = TbG.Rows(i).Item("MNameEng").ToString
            End If
            btnAddRooms.ForeColor = Color.Black
            btnAddRooms.Font = New System.Drawing.Font("Helvetica Neue W23 for SKY Bd", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            btnAddRooms.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            btnAddRooms.RightToLeft = Windows.Forms.RightToLeft.No
            btnAddRooms.Location = New Point(Col, Row)
            Col = Col + 77
            btnAddRooms.BackColor = Color.Wheat
            btnAddRooms.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            btnAddRooms.Cursor = Cursors.Hand
            AddHandler btnAddRooms.Click, AddressOf ClickRooms
            PanelGroup.Controls.Add(btnAddRooms)
        Next
    End Sub
    ''' <summary>
    ''' Resets every child of PanelGroup to Wheat. It only searches the form's direct children, so
    ''' PanelGroup must sit directly on the form to be found.
    ''' </summary>
    Sub ColorButton()
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is Panel Then
                If ctl.Name = "PanelGroup" Then
                    For Each ctl2 As Control In ctl.Controls
                        With ctl2
                            .BackColor = Color.Wheat
                        End With
                    Next
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds PanelItem with the items of the clicked group. PanelGroup is disabled while this
    ''' runs and is enabled again once every button has been added.
    ''' </summary>
    Private Sub ClickRooms(ByVal sender As Object, ByVal e As EventArgs)
        Dim txt As String = ""
        If currentLanguage = "ar-Sa" Then
            txt = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            txt = "ItemNameEng"
        End If
        Me.PanelGroup.Enabled = False
        Me.DataGridView2.Visible = False
        ' Disposing a child also removes it from the Controls collection, so this loop always
        ' advances. It releases the old buttons and their images instead of only detaching them.
        While Me.PanelItem.Controls.Count > 0
            Me.PanelItem.Controls(0).Dispose()
        End While
        Me.PanelItem.Controls.Clear()
        Dim Row As Integer = 1
        Dim Col As Integer = 1
        Dim btnItems As New Button
        btnItems = CType(sender, Button)
        Dim names As String = btnItems.Name
        ' All group buttons are first reset to Wheat, so only the clicked one stays highlighted.
        ColorButton()
        btnItems.BackColor = Color.GreenYellow
        ' With a return number entered, only items on that invoice are listed, for FrmValue 9, the
        ' same branch and ProductItem '0'. In both queries, Qty sums only the branch's
        ' non-negative QuantityAv rows and gives 0 when there are none.
        If TxtReturnNo.Text.Trim <> "" Then
            AdI = New SqlDataAdapter("Select Images,ItemID," & txt & " As ItemName, isnull((Select sum(QuantityAv) from Quantity where Quantity.ItemID=Items.ItemID and Quantity.BranchID=@BranchID and QuantityAv>=0),0) as Qty  From Items  where  MDCodeGroup=@MDCodeGroup and StatsItems=0 and ItemID in (Select ItemID from ViewAllInvoice_InvoiceDetails where InvoiceID=@InvoiceID and FrmValue=9 and BranchID=@BranchID and ProductItem='0')", SqlConstring)
            AdI.SelectCommand.Parameters.AddWithValue("@MDCodeGroup", names)
            AdI.SelectCommand.Parameters.AddWithValue("@InvoiceID", TxtReturnNo.Text)
            AdI.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Else
            AdI = New SqlDataAdapter("Select Images,ItemID," & txt & " As ItemName, isnull((Select sum(QuantityAv) from Quantity where Quantity.ItemID=Items.ItemID and Quantity.BranchID=@BranchID and QuantityAv>=0),0) as Qty  From Items  where  MDCodeGroup=@MDCodeGroup and StatsItems=0 ", SqlConstring)
            AdI.SelectCommand.Parameters.AddWithValue("@MDCodeGroup", names)
            AdI.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        End If

        cmdI = New SqlCommandBuilder(AdI)

        TbI.Clear()
        AdI.Fill(TbI)
        Dim scale As Size = Me.PanelItem.Size
        ' Buttons per row is (panel width − 20) \ 105, using integer division. For example, a
        ' 545-wide panel gives 525 \ 105 = 5, so item 5 starts the second row at y=62.
        Dim c1 As Short = Convert.ToInt16(Math.Round((Val(scale.Width) - 20) \ 105, 0))
        Dim r1 As Short = c1
        For i As Integer = 0 To TbI.Rows.Count - 1
            If i = r1 Then
                Row = Row + 61
                Col = 1
                r1 = r1 + c1
            End If

            Dim toolTip1 As New System.Windows.Forms.ToolTip()
            Dim btnAddItems As New Button
            btnAddItems.AutoSize = False
            btnAddItems.Size = New Point(104, 60)
            btnAddItems.TextAlign = ContentAlignment.BottomCenter
            ' Holders of permission 283 get their item buttons left enabled with no further check;
            ' for others Qty, the item's stock in this branch as on the POS invoice, must be above 0.
            If ClsPer.HasPermission(PermissionString, 283) = True Then

            Else
                If Val(TbI.Rows(i).Item("Qty").ToString) > 0 Then
                    btnAddItems.Enabled = True
                Else
                    btnAddItems.Enabled = False
                End If
            End If
            ' The ItemID appears on the first text line and also becomes the button's Name, so
            ' each button identifies its item.
            btnAddItems.Text = TbI.Rows(i).Item("ItemID").ToString + vbCrLf + TbI.Rows(i).Item("ItemName").ToString
            btnAddItems.Location = New Point(Col, Row)
            Col = Col + 105
            btnAddItems.BackColor = Color.Transparent
            btnAddItems.Name = TbI.Rows(i).Item("ItemID").ToString
            btnAddItems.RightToLeft = Windows.Forms.RightToLeft.No
            btnAddItems.ForeColor = Color.Navy
            btnAddItems.Font = New System.Drawing.Font("Helvetica Neue W23 for SKY Bd", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            btnAddItems.TextAlign = ContentAlignment.BottomCenter
            AddHandler btnAddItems.Click, AddressOf CmbItemNoAdd
            btnAddItems.FlatStyle = System.Windows.Forms.FlatStyle.Popup
            btnAddItems.BackColor = System.Drawing.Color.LightYellow
            btnAddItems.Cursor = Cursors.Hand
            btnAddItems.ImageAlign = ContentAlignment.TopCenter
            ' A DBNull image leaves the button without a picture. Otherwise the bytes go to
            ' SHOWPHOTO.
            If IsDBNull(TbI.Rows(i).Item("Images")) Then
            Else
                SHOWPHOTO(CType(TbI.Rows(i).Item("Images"), Array), btnAddItems)
            End If
            PanelItem.Controls.Add(btnAddItems)
        Next
        Me.PanelGroup.Enabled = True
    End Sub
    ''' <summary>
    ''' Casts the array to bytes and decodes a Bitmap from it. The bitmap is set on f.Image through
    ''' late binding, so f only needs an Image property. An empty array leaves the image unchanged,
    ''' and any failure, such as non-byte data or undecodable bytes, is swallowed.
    ''' </summary>
    Public Function SHOWPHOTO(ByVal ID As Array, ByVal f As Object) As Object
        Try
            Dim arrImage() As Byte = CType(ID, Byte())
            If arrImage.Length > 0 Then
                Dim ms As New IO.MemoryStream(arrImage, True)
                ms.Write(arrImage, 0, arrImage.Length)
                f.Image = New System.Drawing.Bitmap(ms)
                ms.Close()
            Else
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Mirrors horizontally every control inside panels that sit directly on the form, and sets
    ''' each one right-to-left. The new left edge is panel width − (left + width). For example, in a
    ''' 500-wide panel a 104-wide button at 10 moves to 386. Running it twice restores the first
    ''' layout, and both grids are set back to left-to-right afterwards.
    ''' </summary>
    Sub flipflop()
        For Each ctl As Control In Me.Controls
            Dim [do] As Control = ctl
            [do] = Nothing
            If TypeOf ctl Is Panel Then
                For Each ctlx As Control In ctl.Controls
                    Dim flipflop As Control = ctlx

                    flipflop.Location = New Point(Val(ctl.Width - (ctlx.Left + ctlx.Width)), ctlx.Top)
                    flipflop.RightToLeft = Windows.Forms.RightToLeft.Yes
                    flipflop = Nothing
                Next
            End If
        Next
        DGVINVOICE.RightToLeft = Windows.Forms.RightToLeft.No
        DataGridView2.RightToLeft = Windows.Forms.RightToLeft.No
    End Sub

    ''' <summary>
    ''' Writes the window title from localized messages, the given user's name and the current date
    ''' and time, using a 12-hour clock with AM/PM. It also puts the branch code, invoice number and
    ''' timestamp on LblInfor. Any error is ignored, so both texts keep their earlier values.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            Me.Text = (Clsmain.GetMsg("ReturnSalesInvoicePOS") + " | " + Clsmain.GetMsg("UserName") + " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR) & " | " & Clsmain.GetMsg("Date") & " : " & Format(Now, "yyyy/MM/dd") & " | " & Clsmain.GetMsg("Time") & " : " & Format(Now, "hh:mm:ss tt"))
            LblInfor.Text = "# " & BranchCodeNo & "-" & TxtInvoiceNo.Text & " # " + Format(Now, "yyyy/MM/dd") + " " + Format(Now, "hh:mm:ss tt") & " #"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmSalesInvoicesReturnPos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Runs after Load, so the lists and settings are already filled. The permission string must be
    ''' loaded before any group is clicked, because ClickRooms checks permission 283 against it.
    ''' </summary>
    Private Sub FrmSalesInvoicesReturnPos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        NEWRECORD()
        Display4CustomerWelcome()
        BuildRoomsPlan()
        CmbItemNo.Focus()
    End Sub
    Sub GetScaleSetting()
        ' The other serial settings are read only when ZPortNo exists. The label and tax settings
        ' after the If are read in every case.
        If Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZPortNo") Is Nothing Then
            PortNo = ""
        Else
            MSGWelcome = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZMSGWelcome")
            PortNo = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZPortNo")
            Speed = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZSpeed")
            ParityNo = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZParityNo")
            DataBit = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZDataBit")
            StopBit = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZStopBit")
            HandShaking = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZHandShaking")
        End If
        POSFlag = Clsmain.GetRegValue(Clsmain.GetApplicationName, "PostFlag")
        PosCode = Clsmain.GetRegValue(Clsmain.GetApplicationName, "PosCode")
        TotalPriceCategory = Clsmain.GetRegValue(Clsmain.GetApplicationName, "Price")
        Weight = Clsmain.GetRegValue(Clsmain.GetApplicationName, "Weight")
        CheckDigit = Clsmain.GetRegValue(Clsmain.GetApplicationName, "CheckDigit")
        WeightTax = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ChTax")
    End Sub
End Class

' Builds the group and item button panels of the point-of-sale invoice form, loads its settings
' and sends text to a customer display on a serial port. When the form is shown, it loads the
' user's permission string, starts a new record, sends a welcome to the display and builds one
' button per active item group for the branch. Clicking a group button highlights it and refills
' the item panel with that group's items, and each item button is wired to CmbItemNoAdd. Settings
' come from the SettingSystem table and from registry values read in GetScaleSetting. The port
' settings that Display4CustomerWelcome works out are kept in shared fields that the other display
' methods reuse, so it must run first.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Threading
Imports System.IO
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Partial Public Class FrmSalesInvoicesPos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the card discount settings into objDis, with slots 0 to 3 holding percent, minimum
    ''' amount, card type and points, in that slot order rather than the SELECT order.
    ''' </summary>
    Sub DisplayDiscount()
        Try

            ' These defaults stay in place when no row has StatsCardNo = 0 or when the query
            ' fails, because the Catch swallows the error.
            objDis(0) = 0
            objDis(1) = 0
            objDis(2) = 2
            objDis(3) = 0

            Dim cn As SqlConnection = New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand
            cmd.Connection = cn

            Dim dr As SqlClient.SqlDataReader

            If cn.State = ConnectionState.Closed Then cn.Open()
            cmd.CommandText = "Select DisPercent,MinAmount,DisPoint,TypeCardNo from SettingSystem where StatsCardNo=0"
            dr = cmd.ExecuteReader

            ' Only the first matching row is used, and Val turns empty or non-numeric text into 0.
            If dr.Read Then
                objDis(0) = Val(dr("DisPercent").ToString)
                objDis(1) = Val(dr("MinAmount").ToString)
                objDis(2) = Val(dr("TypeCardNo").ToString)
                objDis(3) = Val(dr("DisPoint").ToString)
            End If

            cmd.Dispose()
            dr.Close()
            cn.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Copies the first SettingSystem row into the form-wide option fields, then sets the number
    ''' format of the grid's money columns to match the configured price precision.
    ''' </summary>
    Public Sub GetOptions()
        Try

            Dim cn As SqlConnection = New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand
            cmd.Connection = cn
            Dim dr As SqlClient.SqlDataReader
            If cn.State = ConnectionState.Closed Then cn.Open()
            cmd.CommandText = "Select * from SettingSystem"
            dr = cmd.ExecuteReader
            If dr.Read Then
                CalnderID = Val(dr("TypeCalendarNo").ToString)
                BarCodeAdd = dr("BarcodeInvoice").ToString
                SMSSend = dr("SendSMSCusto").ToString
                RoomNo = dr("TableInvoice").ToString
                CloseOrder = dr("CashierUnder").ToString
                PrintAuto = dr("ChSelectPrint").ToString
                ShowDep = dr("SelectDepPos").ToString
                TimeClose = dr("TimeOrder").ToString
                Price3 = dr("PriceDeci")
                ' The decimal count is the length of the PriceDeci text minus two, so text "0.000"
                ' has length 5 and gives 3, and the columns below get format "N3".
                Price3D = Val(Len(Price3)) - 2
            End If
            cmd.Dispose()
            dr.Close()
            cn.Close()
            ' These lines run only if the read succeeded, because an exception anywhere above
            ' jumps to the empty Catch and leaves the previous formats and fields as they were.
            DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("DiscountDetails").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("TaxDetails").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Fills PanelGroup with one button per active item group for the current branch, ordered by
    ''' GroupIndex, and attaches ClickRooms to each one.
    ''' </summary>
    Private Sub BuildRoomsPlan()
        DataGridView2.Visible = False
        Dim X As Integer, Y As Integer
        Dim btnAdd As Button
        Dim cnt As Short = 1
        Dim First As Short = 69
        Dim Second As Short = 66
        Const CountStart As Short = 3
        ' Each button's Name is set to MDCode, which ClickRooms later passes back as @MDCodeGroup
        ' to load that group's items.
        AdG = New SqlClient.SqlDataAdapter("SELECT  dbo.MainData.MDCode,  dbo.MainData.MName,dbo.MainData.MNameEng FROM         dbo.MainData LEFT OUTER JOIN   dbo.GroupOrder ON dbo.MainData.MDCode = dbo.GroupOrder.MDCodeGroup WHERE     (dbo.MainData.MFrmValue = 2) AND (dbo.MainData.MNotes <> N'1')  AND (dbo.GroupOrder.Active=1) and  (dbo.GroupOrder.BranchID=@BranchID) ORDER BY GroupIndex", SqlConstring)
        AdG.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)

        cmdG = New SqlClient.SqlCommandBuilder(AdG)
        TbG.Clear()
        AdG.Fill(TbG)
        X = 1
        Y = 1
        Dim j As Short = CountStart

        ' Buttons are laid out three to a row, with Y as the left offset and X as the top. Items 0
        ' to 2 sit at top 1 with lefts 1, 78 and 155, and item 3 starts a new row at top 62.
        For I As Integer = 0 To TbG.Rows.Count - 1

            If I = j Then
                X = X + 61
                Y = 1
                j = j + 3
            End If

            btnAdd = New Button
            btnAdd.AutoSize = False

            btnAdd.Size = New Point(75, 60)
            btnAdd.Name = TbG.Rows(I)("MDCode").ToString

            ' Only the two listed cultures set a caption, so for any other value of
            ' currentLanguage the button stays blank.
            If currentLanguage = "ar-Sa" Then
                btnAdd.Text = TbG.Rows(I)("MName").ToString
            ElseIf currentLanguage = "en-Us" Then
                btnAdd.Text = TbG.Rows(I)("MNameEng").ToString
            End If
            btnAdd.ForeColor = Color.Black
            btnAdd.Font = New Font("Helvetica Neue W23 for SKY Bd", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            btnAdd.TextAlign = ContentAlignment.MiddleCenter

            btnAdd.RightToLeft = Windows.Forms.RightToLeft.No

            btnAdd.Location = New Point(Y, X)
            Y = Y + 77
            btnAdd.BackColor = Color.Wheat
            btnAdd.FlatStyle = FlatStyle.Flat
            btnAdd.Cursor = Cursors.Hand

            AddHandler btnAdd.Click, AddressOf ClickRooms

            PanelGroup.Controls.Add(btnAdd)
        Next

    End Sub

    ''' <summary>
    ''' Resets every child of the form-level panel named PanelGroup to Wheat, so that after
    ''' ClickRooms paints the clicked button, it is the only one highlighted.
    ''' </summary>
    Sub ColorButton()

        For Each ctr As Control In Me.Controls
            If TypeOf ctr Is Panel Then
                If ctr.Name = "PanelGroup" Then
                    For Each bt As Control In ctr.Controls

                        With bt
                            bt.BackColor = Color.Wheat
                        End With
                    Next
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Handles a group button click by rebuilding PanelItem with one button per item in that group
    ''' (StatsItems = 0), each showing stock or ID, an optional picture, and CmbItemNoAdd as its
    ''' click handler.
    ''' </summary>
    Private Sub ClickRooms(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            Dim X As Integer, Y As Integer, PointX As String, CmbFld As String

            Dim btnAdd As Button
            Dim i As Integer
            Dim Tooltip1 As System.Windows.Forms.ToolTip
            CmbFld = ""

            If currentLanguage = "ar-Sa" Then
                CmbFld = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                CmbFld = "ItemNameEng"
            End If
            ClearText()
            ' The group panel is disabled during the rebuild so that another group click cannot
            ' start a second rebuild. It is enabled again on both the success and error paths.
            PanelGroup.Enabled = False
            DataGridView2.Visible = False
            ' The loop runs backwards because disposing a control removes it from the collection,
            ' which would shift the indexes of a forward loop. Each button's image is disposed
            ' first to free the bitmap loaded by SHOWPHOTO.
            For k As Integer = PanelItem.Controls.Count - 1 To 0 Step -1
                Dim oldBtn As Button = TryCast(PanelItem.Controls(k), Button)
                If oldBtn IsNot Nothing AndAlso oldBtn.Image IsNot Nothing Then oldBtn.Image.Dispose()
                PanelItem.Controls(k).Dispose()
            Next
            PanelItem.Controls.Clear()
            X = 1
            Y = 1
            btnAdd = New Button
            btnAdd = DirectCast(sender, Button)
            PointX = btnAdd.Name

            ColorButton()
            btnAdd.BackColor = Color.GreenYellow

            ' Qty is the branch total of non-negative available quantity, and Qty1 is the smallest
            ' qtyav among joined entries for the item. isnull turns a missing result into 0.
            AdI = New SqlClient.SqlDataAdapter("Select Images,ItemID," & CmbFld & " As ItemName, isnull((Select sum(QuantityAv) from Quantity where Quantity.ItemID=Items.ItemID and Quantity.BranchID=@BranchID and QuantityAv>=0),0) as Qty,isnull((Select  min(qtyav) from ViewQuantityJoin where ViewQuantityJoin.JoinItem=Items.ItemID and ViewQuantityJoin.BranchID=@BranchID),0) as Qty1  From Items  where  MDCodeGroup=@MDCodeGroup and StatsItems=0", SqlConstring)
            AdI.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            AdI.SelectCommand.Parameters.AddWithValue("@MDCodeGroup", PointX)
            cmdI = New SqlClient.SqlCommandBuilder(AdI)
            TbI.Clear()
            AdI.Fill(TbI)
            ' This is how many 105-pixel buttons fit across the panel after a 20-pixel margin. For
            ' example, a width of 545 gives 525 \ 105 = 5 buttons per row, and a new row starts
            ' every 5 items, 61 pixels lower.
            Dim ItemCnt As Short = Convert.ToInt16(Val(PanelItem.Size.Width - 20) \ CInt(105))
            Dim ItemCntI As Short = ItemCnt

            For i = 0 To TbI.Rows.Count - 1

                If i = ItemCntI Then
                    X = X + 61
                    Y = 1
                    ItemCntI = ItemCntI + ItemCnt
                End If

                Tooltip1 = New Windows.Forms.ToolTip
                btnAdd = New Button
                btnAdd.AutoSize = False

                btnAdd.Size = New Point(104, 60)
                btnAdd.TextAlign = ContentAlignment.BottomCenter

                ' A user with permission 283 keeps every button at its default enabled state.
                ' Otherwise an item with Qty of 0 or less is disabled.
                If ClsPer.HasPermission(PermissionString, 283) Then
                ElseIf Val(TbI.Rows(i)("Qty").ToString) > 0 Then
                    btnAdd.Enabled = True
                Else
                    btnAdd.Enabled = False

                End If

                ' With permission 496, the caption shows the larger of Qty and Qty1 under the
                ' name. Otherwise it shows the item ID above the name.
                If ClsPer.HasPermission(PermissionString, 496) Then
                    If Val(TbI.Rows(i)("Qty").ToString) >= Val(TbI.Rows(i)("Qty1").ToString) Then
                        btnAdd.Text = TbI.Rows(i)("ItemName").ToString & vbCrLf & "( " & TbI.Rows(i)("Qty").ToString & " )"
                    Else
                        btnAdd.Text = TbI.Rows(i)("ItemName").ToString & vbCrLf & "( " & TbI.Rows(i)("Qty1").ToString & " )"
                    End If

                Else
                    btnAdd.Text = TbI.Rows(i)("ItemID").ToString & vbCrLf & TbI.Rows(i)("ItemName").ToString

                End If

                btnAdd.Location = New Point(Y, X)

                Y = Y + 105

                btnAdd.BackColor = Color.Transparent
                ' The button Name carries ItemID, so the click handler can tell which item was
                ' chosen.
                btnAdd.Name = TbI.Rows(i)("ItemID").ToString

                btnAdd.RightToLeft = Windows.Forms.RightToLeft.No

                btnAdd.ForeColor = Color.Navy
                btnAdd.Font = New Font("Helvetica Neue W23 for SKY Bd", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                btnAdd.TextAlign = ContentAlignment.BottomCenter
                AddHandler btnAdd.Click, AddressOf CmbItemNoAdd
                btnAdd.FlatStyle = FlatStyle.Popup
                btnAdd.BackColor = Color.LightYellow
                btnAdd.Cursor = Cursors.Hand
                btnAdd.ImageAlign = ContentAlignment.TopCenter

                ' Items with no stored picture keep a text-only button.
                If IsDBNull(TbI.Rows(i)("Images")) Then

                Else

                    SHOWPHOTO(TbI.Rows(i)("Images"), btnAdd)

                End If


                PanelItem.Controls.Add(btnAdd)
            Next
            PanelGroup.Enabled = True

        Catch ex As Exception
            PanelGroup.Enabled = True

        End Try

    End Sub
    ''' <summary>
    ''' Decodes a byte array into a Bitmap and assigns it to the Image of f through late binding, so
    ''' f must expose an Image property. An empty array leaves f unchanged, and any decode error is
    ''' ignored.
    ''' </summary>
    Function SHOWPHOTO(ByVal ID As Array, ByVal f As Object) As Object
        Try

            Dim Data() As Byte
            Data = ID
            If Data.Length > 0 Then
                Dim Strm As New MemoryStream(Data, True)
                Strm.Write(Data, 0, Data.Length)
                f.Image = New Bitmap(Strm)
                Strm.Close()
            Else

            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Mirrors the horizontal position of every control inside each Panel placed directly on the
    ''' form, then turns off right-to-left in both grids.
    ''' </summary>
    Sub flipflop()
        'create a new point with the difference between the position of the leftmost point and the rightmost point from the control
        For Each ctr As Control In Me.Controls
            With ctr
            End With
            If TypeOf ctr Is Panel Then
                For Each bt As Control In ctr.Controls
                    With bt
                        ' The new Left is the panel width minus the old right edge. For a
                        ' 400-pixel panel, a button at Left 1 with Width 75 moves to 324.
                        .Location = New Point(CType(CType((ctr.Width - (bt.Left + bt.Width)), Double), Integer), bt.Top)
                    End With
                Next
            End If
        Next
        DGVINVOICE.RightToLeft = RightToLeft.No
        DataGridView2.RightToLeft = RightToLeft.No
    End Sub
    ''' <summary>
    ''' Writes the localized title with the user name looked up from UsersData, plus the current
    ''' date and time, and puts the branch code and invoice number in LblInfor.
    ''' </summary>
    Sub PostGaid(ByVal UserIDR As String)
        Try
            Me.Text = Clsmain.GetMsg("SalesInvoicePOS") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR) & " | " & Clsmain.GetMsg("Date") & " : " & Format(Now, "yyyy/MM/dd") & " | " & Clsmain.GetMsg("Time") & " : " & Format(Now, "hh:mm:ss tt")
            LblInfor.Text = "# " & BranchCodeNo & "-" & TxtInvoiceNo.Text & " # " & Format(Now, "yyyy/MM/dd") & " " & Format(Now, "hh:mm:ss tt") & " #"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmSalesInvoicesPos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' The permission string is loaded first because the BtnNew check below, and the permission
    ''' checks in ClickRooms, read it.
    ''' </summary>
    Private Sub FrmSalesInvoicesPos_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        NEWRECORD()
        Display4CustomerWelcome()
        BuildRoomsPlan()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 171)
        CmbItemNo.Focus()

    End Sub

    ''' <summary>
    ''' Reads device settings from the registry for this application. With no ZPortNo value, PortNo
    ''' becomes an empty string, which makes every Display4 method return at once, and the other
    ''' port fields are left untouched.
    ''' </summary>
    Sub GetScaleSetting()
        If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZPortNo") Is Nothing Then
            PortNo = ""
        Else
            MSGWelcome = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZMSGWelcome")
            PortNo = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZPortNo")
            Speed = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZSpeed")
            ParityNo = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZParityNo")
            DataBit = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZDataBit")
            StopBit = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZStopBit")
            HandShaking = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZHandShaking")
        End If
        ' These values are read whether or not a port is configured.
        POSFlag = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "PostFlag")
        PosCode = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "PosCode")
        TotalPriceCategory = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "Price")
        Weight = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "Weight")
        CheckDigit = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CheckDigit")
        WeightTax = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChTax")
    End Sub

    ''' <summary>
    ''' Converts the stored option names for parity, data bits and stop bits into the shared
    ''' Selected fields, opens the port, sends a single byte of value 12, waits 500 ms and writes
    ''' the welcome text.
    ''' </summary>
    Private Sub Display4CustomerWelcome()
        Try


            If PortNo = "" Then Exit Sub
            ' An unrecognized name leaves the earlier value of ParitySelected in place.
            Dim Pa = ParityNo.Trim
            If Pa = "rdoOdd" Then
                ParitySelected = Parity.Odd
            ElseIf Pa = "rdoEven" Then
                ParitySelected = Parity.Even
            ElseIf Pa = "rdoNonePartiy" Then
                ParitySelected = Parity.None
            ElseIf Pa = "rdoMark" Then
                ParitySelected = Parity.Mark
            ElseIf Pa = "rdoSpace" Then
                ParitySelected = Parity.Space
            End If

            Dim Data = DataBit.Trim
            If Data = "rdo4" Then
                DataSelected = Parity.Space
            ElseIf Data = "rdo5" Then
                DataSelected = 5
            ElseIf Data = "rdo6" Then
                DataSelected = 6
            ElseIf Data = "rdo7" Then
                DataSelected = 7
            ElseIf Data = "rdo8" Then
                DataSelected = 8
            End If
            Dim Stop1 = StopBit.Trim
            If Stop1 = "rdo1" Then
                StopSelected = Parity.Odd
            ElseIf Stop1 = "rd1Point5" Then
                StopSelected = Parity.Mark
            ElseIf Stop1 = "rdo2" Then
                StopSelected = Parity.Even

            End If
            ' Each call opens and closes its own port. Errors such as a busy port or unsupported
            ' settings are swallowed by the bare Catch, so the form carries on without the
            ' display.
            Dim scale As New SerialPort
            scale.PortName = PortNo
            scale.BaudRate = Speed
            scale.Parity = ParitySelected
            scale.DataBits = DataSelected
            scale.StopBits = StopSelected
            scale.Open()

            Dim NewLine() As Byte = {12}

            LineData = NewLine

            scale.Write(LineData, 0, 1)
            Thread.Sleep(500)

            scale.WriteLine(MSGWelcome)
            scale.Close()
            scale.Dispose()
            scale = Nothing
        Catch

        End Try

    End Sub
    ''' <summary>
    ''' Sends the same one-byte prefix and pause, then writes the value of TxtNetItems and the net
    ''' total on two separate lines. Val turns non-numeric item text into 0.
    ''' </summary>
    Private Sub Display4Customer()
        Try


            If PortNo = "" Then Exit Sub
            Dim scale As New SerialPort
            scale.PortName = PortNo
            scale.BaudRate = Speed
            scale.Parity = ParitySelected
            scale.DataBits = DataSelected
            scale.StopBits = StopSelected
            scale.Open()

            Dim NewLine() As Byte = {12}

            LineData = NewLine

            scale.Write(LineData, 0, 1)
            Thread.Sleep(500)
            Dim TotalItems As Double
            TotalItems = Val(TxtNetItems.Text)
            scale.WriteLine(TotalItems.ToString)
            scale.WriteLine("Total =" & TxtNet.Text)
            scale.Close()
            scale.Dispose()
            scale = Nothing
        Catch

        End Try

    End Sub
    ''' <summary>
    ''' Writes "Total =" and the net amount on one line, because Write adds no line ending before
    ''' WriteLine.
    ''' </summary>
    Private Sub Display4CustomerTotal()
        Try


            If PortNo = "" Then Exit Sub
            Dim scale As New SerialPort
            scale.PortName = PortNo
            scale.BaudRate = Speed
            scale.Parity = ParitySelected
            scale.DataBits = DataSelected
            scale.StopBits = StopSelected
            scale.Open()

            Dim NewLine() As Byte = {12}

            LineData = NewLine

            scale.Write(LineData, 0, 1)
            Thread.Sleep(500)

            scale.Write("Total =")
            scale.WriteLine(TxtNet.Text)
            scale.Close()
            scale.Dispose()
            scale = Nothing
        Catch

        End Try

    End Sub
    ''' <summary>
    ''' Reloads the saved detail lines (ProductItem = '0') of the invoice whose code is in TxtID
    ''' into the invoice grid, then recalculates the totals and fills the rest of the form.
    ''' </summary>
    Private Sub FillGridAdju()


        Dim Details As New DataTable
        Dim CmbFind As String
        CmbFind = ""

        If currentLanguage = "ar-Sa" Then
            CmbFind = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            CmbFind = "ItemNameEng"
        End If

        ' The item name is shown in the current language and, when NotesItem is not empty, has " #
        ' " and the note appended. The special-item columns are aliased to the grid's column
        ' names, and St always starts at 0.
        Ad = New SqlClient.SqlDataAdapter("Select [ID],[InvoiceCode],[ItemID] ,Case When Convert(nvarchar(255), NotesItem) ='' then (select " & CmbFind & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & CmbFind & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ Convert(nvarchar(255), NotesItem) end  as CmbItemNameD     ,[UnitID]      ,[WarehouseID]      ,[Quantity]      ,[QuantityBouns]      ,[QuantityFull]      ,[Price]      ,[TotalDetails]      ,[DiscountDetails]  ,[TaxDetails]    ,[NetDetails]      ,[CostPrice],[OtherPrice],[NotesItem],[TaxPerItem],OfferItem,ProductItem,ItemSpID,EmployeeID,BatchNo,ComisEmp,SpecialNo as SNo,SpeciaQty as QuantityS,SpeciaPrice as PriceS,0 as St,SpeciaState as SGroNo from AllInvoicesDetails where InvoiceCode =@InvoiceCode and ProductItem='0'", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)

        ' The command builder lets Ad derive insert, update and delete commands from this
        ' single-table select.
        cmd = New SqlClient.SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
        ' SUMTotal runs after binding, so the totals are computed from the lines just loaded.
        SUMTotal()

        FillData()

    End Sub

End Class

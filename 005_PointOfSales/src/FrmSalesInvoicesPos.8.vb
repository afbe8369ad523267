' Handles the keyboard, click and grid events of a point-of-sale invoice form: entering items by
' code and unit, typing discounts through a number-pad dialog, looking up a customer card for an
' automatic discount, and loading, editing and closing a stored order. Dialogs and queries pass
' results back through shared form fields such as TabNo, QtyNo, QtyDis, PosNo, NewCardNo,
' NewCusName and NewMobieCu, which are read right after the dialog closes or the query runs. A
' loaded order's BookMark value decides whether editing controls are enabled, and closing an order
' clears that flag and locks the same controls. Grid edits always finish by calling SUMTotal so
' the invoice totals follow the changed rows.
Imports Accounting.Clsmain
Imports BasicData.Clsmain
Imports ClsNewInterControl.Clsmain
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports Classes
Imports Reports
Imports PointOfSales.FrmSalesInvoicesPos


Partial Public Class FrmSalesInvoicesPos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Enter, the cursor moves to the unit box in every case but one: when GetUnitBarcode does
    ''' not return 1 and the item box is blank, the cursor stays on the item box.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp


        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else
                    If (CmbItemNo.Text.Trim = "") Then
                        CmbItemNo.Focus()
                    Else

                        CmbUnitName.Focus()

                    End If
                End If
        End Select
    End Sub

    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp

        ' This handler runs on every key release, but only Enter adds the item.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Val turns a blank or non-numeric quantity into 0, so for example "" or "abc" adds 1
        ' unit, while "2.5" adds 2.5.
        If Val(TxtQtyNo.Text) = 0 Then
            TxtQty.Text = 1
        Else
            TxtQty.Text = Val(TxtQtyNo.Text)
        End If

        BtnAddItem()

    End Sub

    ''' <summary>
    ''' Opens the number pad titled by the "DiscountNo" key; a TabNo of "0" after it closes leaves
    ''' the discount unchanged.
    ''' </summary>
    Private Sub TxtDiscountAmount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountAmount.Click

        Dim FrmA As New FrmNumbersAll

        FrmA.TritleNumber = "DiscountNo"
        FrmA.ShowDialog()
        If TabNo <> "0" Then
            TxtDiscountAmount.Text = TabNo
        End If
        ' Focusing the discount box and then Save makes the box lose focus, which fires its Leave
        ' handler and recomputes the discount through GetDiscountAmount.
        TxtDiscountAmount.Focus()
        BtnSave.Focus()
    End Sub

    Private Sub TxtDiscountAmount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountAmount.KeyUp, TxtDiscountPer.KeyUp


        On Error Resume Next
        Select Case e.KeyCode


            Case Keys.Enter
                BtnSave.Focus()

        End Select
    End Sub
    ''' <summary>
    ''' Same pattern as the amount box, but with the "DiscountPer" pad title and writing into the
    ''' percentage box.
    ''' </summary>
    Private Sub TxtDiscountPer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountPer.Click

        Dim FrmA As New FrmNumbersAll

        FrmA.TritleNumber = "DiscountPer"
        FrmA.ShowDialog()
        If TabNo <> "0" Then
            TxtDiscountPer.Text = TabNo
        End If
        TxtDiscountPer.Focus()
        BtnSave.Focus()
    End Sub

    ''' <summary>
    ''' Shared by both discount boxes: digits (codes 48 to 57), the decimal point (46) and backspace
    ''' (8) pass through; any other key is swallowed by setting Handled.
    ''' </summary>
    Private Sub TxtDiscountAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountAmount.KeyPress, TxtDiscountPer.KeyPress
        Try

            If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Else
                If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
                Else
                    e.Handled = True


                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtDiscountAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountAmount.Leave

        GetDiscountAmount()

    End Sub

    ''' <summary>
    ''' Only stores the given item number in the ItemsNo field; no value is assigned to the function
    ''' result.
    ''' </summary>
    Public Function GetItemR(ByVal ItemNoR As String)

        ItemsNo = ItemNoR

    End Function

    Private Sub BtnBrowse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnBrowse.KeyUp


        On Error Resume Next
        Select Case e.KeyCode


            Case Keys.Enter
                CmbUnitName.Focus()

        End Select
    End Sub
    ''' <summary>
    ''' Prints and then starts a new record only when an invoice code is loaded; with an empty code
    ''' nothing happens.
    ''' </summary>
    Sub BTNPRINTLASTINVOICE()


        ''Printing

        If TxtID.Text <> "" Then

            BTNPRINTEDC()


            NEWRECORD()
        End If

    End Sub
    ''' <summary>
    ''' The customer dialog is opened read-only (TSave True) when Save is disabled, that is when the
    ''' loaded order is closed; afterwards the chosen name and card are copied back and checked by
    ''' DisplayMobileDiscount.
    ''' </summary>
    Sub ShowCustomer()

        Dim FrmCust As New FrmDetailCustomer

        FrmCust.InvoiceNo = TxtID.Text
        If BtnSave.Enabled = True Then
            FrmCust.TSave = False
        Else
            FrmCust.TSave = True
        End If

        FrmCust.ShowDialog()
        TxtCustomerName.Text = NewCusName
        TxtCardNo.Text = NewCardNo
        DisplayMobileDiscount()
        BtnSave.Focus()
    End Sub
    ''' <summary>
    ''' Applies or removes the automatic card discount, reading objDis as (0) the percentage, (1)
    ''' the minimum total and (2) a switch that must be 0. With objDis = (5, 100, 0) and a total of
    ''' 150, a found active card sets 5% and an unknown or blank card resets the percentage to 0;
    ''' below 100 the current percentage is kept in every path.
    ''' </summary>
    Sub DisplayMobileDiscount()

        Try
            If TxtCardNo.Text <> "" Then

                Dim ConnAl As New SqlConnection
                ConnAl.ConnectionString = SqlConstring
                Dim cmdAl As New SqlCommand
                cmdAl.Connection = ConnAl
                If ConnAl.State = ConnectionState.Closed Then ConnAl.Open()


                cmdAl.CommandText = "Select * from CustomersPoints where PoCustomerCardNo=@CardNo"
                cmdAl.Parameters.AddWithValue("@CardNo", TxtCardNo.Text)
                Dim myReaderName As SqlDataReader = cmdAl.ExecuteReader()
                If myReaderName.Read Then


                    ' A PoCustomerType of 0 is the only value treated as an active card; any other
                    ' value shows the "NoActiveCardNo" message and clears the customer.
                    If Val(myReaderName("PoCustomerType")) = 0 Then


                        TxtCardNo.Text = myReaderName("PoCustomerCardNo").ToString()
                        TxtCustomerName.Text = myReaderName("PoCustomerName").ToString()
                        NewMobieCu = myReaderName("PoCustomerMobile").ToString()
                        NewAddreCu = myReaderName("PoCustomerAddress").ToString()

                        ' Copies the database values back into the shared fields so later steps
                        ' such as saving and SMS use the stored name, card and mobile.
                        NewCardNo = TxtCardNo.Text
                        NewCusName = TxtCustomerName.Text

                        If Val(objDis(2)) = 0 Then
                            ' The displayed total is passed through GetDisNo before being compared
                            ' with the threshold.
                            If Val(GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then

                                TxtDiscountPer.Text = Val(objDis(0))
                                GetDiscountPer()
                            End If
                        End If


                    Else
                        MessageBox.Show(GetMsg("NoActiveCardNo"), GetMsg("HeaderRepN"))
                        TxtCustomerName.Text = ""
                        TxtCardNo.Text = ""
                        TxtCustomerName.Focus()
                    End If

                Else
                    ' A card number not found in CustomersPoints is cleared along with EmailCust.
                    TxtCardNo.Text = ""
                    EmailCust = ""
                    If Val(GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                        If Val(objDis(2)) = 0 Then
                            TxtDiscountPer.Text = 0
                            GetDiscountPer()

                        End If
                    End If

                End If
                cmdAl.Dispose()
                myReaderName.Close()
                ConnAl.Close()
            Else
                If Val(GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then

                    If Val(objDis(2)) = 0 Then
                        TxtDiscountPer.Text = 0
                        GetDiscountPer()
                    End If
                End If
            End If


        Catch ex As Exception

        End Try


    End Sub

    Private Sub BtnCloseInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCloseInvoice.Click
        UpdateCloseInvoiceOnly()
    End Sub
    ''' <summary>
    ''' Closes the current POS order: the header row matching InvoiceID and FrmValue 9 gets BookMark
    ''' False and the close time in DueDate. Controls are locked, an SMS is optionally sent and a
    ''' new record started only when at least one row was updated; if none matched, the form is left
    ''' as it was.
    ''' </summary>
    Private Sub UpdateCloseInvoiceOnly()

        Dim Conn As New SqlConnection
        Try

            Conn.ConnectionString = SqlConstring
            If Conn.State = ConnectionState.Closed Then Conn.Open()
            Dim Cmd As New SqlCommand

            Cmd.Connection = Conn
            Cmd.CommandType = CommandType.Text

            Cmd.Parameters.Clear()
            ' The Boolean False is concatenated as the text "False", which LoadDispayInvoices
            ' later reads as not "True" and so shows the order locked; note this update matches on
            ' InvoiceID from TxtInvoiceNo, while loading matches on InvoiceCode from TxtID.
            Cmd.CommandText = "Update AllInvoices set [BookMark]='" & False & "',DueDate='" & Format(Now, "HH:mm") & "'" & " where FinancialID= " & FinancialID & " and BranchID=" & BranchID & " and InvoiceID=@InvoiceID and FrmValue=9"
            Cmd.Parameters.AddWithValue("@InvoiceID", TxtInvoiceNo.Text)
            Dim ii As Integer = Cmd.ExecuteNonQuery
            If ii > 0 Then

                BtnCloseInvoice.Enabled = False
                BtnSave.Enabled = False
                PanelGroup.Enabled = False
                PanelItem.Enabled = False
                DGVINVOICE.Enabled = False
                ' An SMS is sent only when the SMSSend setting is the text "True", an internet
                ' connection is found, and both the customer mobile and the CloseOrder message are
                ' non-empty; "C" is passed as the message kind.
                If SMSSend = "True" Then


                    If ConnectToInternet() = True Then

                        If NewMobieCu <> "" And CloseOrder <> "" Then
                            SendMobile(CheckMobileCustomer(NewMobieCu), CloseOrder, "C")

                        End If

                    End If
                End If

                NEWRECORD()
            End If
            Cmd.Dispose()
            Conn.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            Conn.Close()
        End Try

    End Sub
    Private Sub BtnBrowseCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseCustomer.Click

        ShowCustomer()

    End Sub


    ''' <summary>
    ''' Opens the order browser with S set to "0"; a PosNo of "0" on return means no order was
    ''' chosen and the form stays as it was.
    ''' </summary>
    Private Sub BtnBrowseOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseOrder.Click

        Dim FrmBrowse As New FrmReportOfSalesInvoicesPOS

        FrmBrowse.S = "0"
        FrmBrowse.ShowDialog()

        If PosNo <> "0" Then

            TxtID.Text = PosNo
            ' LoadDispayInvoices runs before FillData, so the header, customer fields and editing
            ' state are in place when the lines are filled.
            LoadDispayInvoices()
            FillData()
            X = True
            BtnNew.Enabled = True

        End If

        ' This runs after the order is loaded, so the permission can only keep or remove the Save
        ' state BookMark set.
        BtnSave.Enabled = BtnSave.Enabled AndAlso HasPermission(PermissionString, 172)

    End Sub
    ''' <summary>
    ''' Loads a POS order header (FrmValue 9) by the code in TxtID into the form and sets the
    ''' editing state from BookMark. The customer details, adjustment grid and totals are then
    ''' refreshed whether or not a header row was found.
    ''' </summary>
    Private Sub LoadDispayInvoices()

        Dim ConnAl As New SqlConnection
        Try
            Dim ItemNo As String = ""

            ConnAl.ConnectionString = SqlConstring
            If ConnAl.State = ConnectionState.Closed Then ConnAl.Open()
            Dim cmdAl As New SqlCommand
            cmdAl.Connection = ConnAl


            Dim DueDateA As Short = 0

            cmdAl.CommandText = "Select * from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 and InvoiceCode=@InvoiceCode"
            cmdAl.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim myReaderName As SqlDataReader = cmdAl.ExecuteReader()
            If myReaderName.Read Then

                TxtInvoiceNo.Text = myReaderName("InvoiceID").ToString()
                DTInvoice.Text = myReaderName("DateGr").ToString()
                TxtOrderNo.Text = myReaderName("OrderPosNo").ToString()

                ' Amounts are rounded to 2 places; only total and net are passed through GetDis
                ' for display.
                TxtTotals.Text = GetDis(Math.Round(Val(myReaderName("TotalInv").ToString()), 2))
                TxtDiscountAmount.Text = Math.Round(Val(myReaderName("DiscountInv").ToString()), 2)
                TxtTaxTotal.Text = Math.Round(Val(myReaderName("TaxAmount").ToString()), 2)

                TxtNet.Text = GetDis(Math.Round(Val(myReaderName("NetInv").ToString()), 2))


                ' BookMark "True" marks an open order, so Save, Close and the item panels are
                ' enabled; any other value, including the "False" written on close, locks them.
                If myReaderName("BookMark").ToString() = "True" Then
                    BtnCloseInvoice.Enabled = True
                    BtnSave.Enabled = True
                    PanelGroup.Enabled = True
                    PanelItem.Enabled = True
                    DGVINVOICE.Enabled = True
                Else
                    BtnCloseInvoice.Enabled = False
                    BtnSave.Enabled = False
                    PanelGroup.Enabled = False
                    PanelItem.Enabled = False
                    DGVINVOICE.Enabled = False
                End If

                ' The remaining header values are kept in form fields for later use by other
                ' steps.
                PostGaid(myReaderName("UserID").ToString())
                DeriveNo = myReaderName("CarID").ToString()
                BookID = myReaderName("TypeOrderPos").ToString()

                BooKDate = myReaderName("DateDelivery").ToString()
                BookTime = myReaderName("TimeDelivery").ToString()

            End If


            cmdAl.Dispose()
            myReaderName.Close()
            ConnAl.Close()
            GetDataInvoice()
            FillGridAdju()
            SUMTotal()

        Catch ex As Exception
            ConnAl.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the customer card, mobile and address from the payment-detail row with FrmValue 1 for
    ''' the same invoice code. When no row exists the fields are cleared so a previous order's
    ''' customer does not carry over.
    ''' </summary>
    Sub GetDataInvoice()

        Try

            Dim ConnAl As New SqlConnection
            ConnAl.ConnectionString = SqlConstring
            Dim cmdAl As New SqlCommand
            cmdAl.Connection = ConnAl
            If ConnAl.State = ConnectionState.Closed Then ConnAl.Open()


            cmdAl.CommandText = "Select NameSales,CardNoCustomer,MobileCustomer,AddressCustomer from AllInvoicesDetailsPayment  where BranchID = " & BranchID & " and FinancialID=" & FinancialID & "  and InvoiceCode=@InvoiceCode and FrmValue=1"
            cmdAl.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)

            Dim myReaderName As SqlDataReader = cmdAl.ExecuteReader()
            If myReaderName.Read Then


                NewCardNo = myReaderName("CardNoCustomer").ToString()
                NewMobieCu = myReaderName("MobileCustomer").ToString()
                NewAddreCu = myReaderName("AddressCustomer").ToString()


            Else
                NewCardNo = ""
                NewMobieCu = ""
                NewAddreCu = ""

            End If
            cmdAl.Dispose()
            myReaderName.Close()
            ConnAl.Close()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub

    ''' <summary>
    ''' Double-clicking the Delete column is ignored so it does not also open the edit pad.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                Exit Sub
            End If

            ' The pad is pre-filled with the row values rounded to 3 places; on return QtyNo and
            ' QtyDis hold the new quantity and discount, and a QtyNo of 0 cancels the edit.
            Dim FrmR As New FrmNumbersPos

            FrmR.X = False

            FrmR.TxtQty.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Quantity").Value), 3)
            FrmR.TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value), 3)
            FrmR.TxtTotal.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TotalDetails").Value), 3)
            FrmR.TxtDiscount.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value), 3)
            FrmR.TaxItem = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value), 3)
            FrmR.TxtTax.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value), 3)
            FrmR.TxtNet.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("NetDetails").Value), 3)
            FrmR.ShowDialog()

            If Val(QtyNo) = 0 Then
                Exit Sub
            End If


            DGVINVOICE.CurrentRow.Cells("Quantity").Value = QtyNo
            DGVINVOICE.CurrentRow.Cells("Price").Value = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value), 3)
            ' Recomputes the row: total = quantity × price, tax = (total − discount) × rate%, net
            ' = total − discount + tax. For quantity 2, price 10.5, discount 1 and rate 15: total
            ' 21, tax 3, net 23.
            DGVINVOICE.CurrentRow.Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Quantity").Value) * Val(DGVINVOICE.CurrentRow.Cells("Price").Value), 3)

            DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value = Math.Round(Val(QtyDis), 3)

            DGVINVOICE.CurrentRow.Cells("TaxDetails").Value = Math.Round(((Val(DGVINVOICE.CurrentRow.Cells("TotalDetails").Value) - Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value)) * Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value) * 0.01), 3)
            DGVINVOICE.CurrentRow.Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TotalDetails").Value) - Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value) + Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value), 3)

            SUMTotal()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lists every unit of an item for the current branch with its price and stock in that unit,
    ''' using Arabic or English name columns by the current language. Rows are ordered by unit size
    ''' and then price.
    ''' </summary>
    Private Sub LoadDisplaySalesDateialsUnit(ByVal ItemID As String)

        Try

            Dim FldItemName As String = ""
            Dim FldUnitName As String = ""
            If currentLanguage = "ar-Sa" Then
                FldItemName = "ItemName"
                FldUnitName = "MName"

            ElseIf currentLanguage = "en-Us" Then
                FldItemName = "ItemNameEng"
                FldUnitName = "MNameEng"
            End If
            ' PriceU adds the AmountVan percentage to the sales price, e.g. 100 with 15 gives 115.
            ' QtyActual divides the branch's positive stock by the unit size and floors it, e.g.
            ' 25 pieces in a unit of 12 gives 2; QtyActual1 does the same with the smallest
            ' joined-item quantity.
            AdU = New SqlDataAdapter("select ItemID as ItemIDU," & FldItemName & " as ItemNameU,UnitID as UnitIDU," & FldUnitName & " as UnitNameU,Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2) as PriceU,Qty as QuantityU,UnitPriceAverage,isnull(Floor((Select sum(QuantityAv) from Quantity where Quantity.ItemID=ViewUnits.ItemID and Quantity.BranchID=ViewUnits.BranchID and Quantity.QuantityAv>0)/Qty),0) as QtyActual,isnull(Floor((Select min(qtyav) from ViewQuantityJoin where ViewQuantityJoin.JoinItem=ViewUnits.ItemID and ViewQuantityJoin.BranchID=ViewUnits.BranchID)/Qty),0) as QtyActual1 from ViewUnits where ItemID=@ItemID and BranchID=" & BranchID & " order by Qty,UnitSalesPrice", SqlConstring)
            AdU.SelectCommand.Parameters.AddWithValue("@ItemID", ItemID)
            cmdU = New SqlCommandBuilder(AdU)
            TbU.Clear()
            AdU.Fill(TbU)
            ' Each row keeps the larger of the two stock figures in QtyActual.
            For i As Integer = 0 To TbU.Rows.Count - 1
                If Val(TbU.Rows(i)("QtyActual")) < Val(TbU.Rows(i)("QtyActual1")) Then
                    TbU.Rows(i)("QtyActual") = Val(TbU.Rows(i)("QtyActual1"))
                End If


            Next


            DataGridView2.DataSource = TbU

            ' The unit grid is shown only when it has more than one row.
            If DataGridView2.Rows.Count > 1 Then
                DataGridView2.Visible = True

            Else
                DataGridView2.Visible = False
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Clicks on the header row (index −1) are ignored.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        If e.RowIndex < 0 Then Exit Sub
        CmbUnitName.SelectedValue = DataGridView2.Rows(e.RowIndex).Cells("UnitIDU").Value

        ' Setting SelectedValue from code does not raise SelectionChangeCommitted, so the handler
        ' is called directly to load the unit's details before the item is added.
        Call CmbUnitName_SelectionChangeCommitted(sender, e)
        If Val(TxtQtyNo.Text) = 0 Then
            TxtQty.Text = 1
        Else
            TxtQty.Text = Val(TxtQtyNo.Text)
        End If
        BtnAddItem()

    End Sub



    ''' <summary>
    ''' Renumbers the SR column 1, 2, 3… across all real rows each time rows are added, skipping the
    ''' new-row placeholder, so serials stay continuous after each rebind.
    ''' </summary>
    Private Sub DataGridView2_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView2.RowsAdded
        Try
            Dim serial = 1
            For Each row As DataGridViewRow In DataGridView2.Rows

                If Not row.IsNewRow Then
                    row.Cells("SR").Value = serial
                    serial = serial + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Public Sub PlayBackgroundSoundFile()

        ' Background mode returns at once and plays POS1.wav from the application's startup folder
        ' without blocking the form.
        My.Computer.Audio.Play(Application.StartupPath & "\POS1.wav",
                    AudioPlayMode.Background)
    End Sub

End Class

' Displays and protects a saved production-order document (FrmValue 28), reading its header from
' AllInvoices and its lines from AllInvoicesDetails into three grids. On Shown the user's
' permission string is loaded and the document list is filled. The form then opens either a
' requested document (DocNoR, set through GetTypeAddj) or the last record. Opening goes
' GetInvoiceShow → LoadDispayInvoices, which fills the header controls, then the grids, totals,
' permissions and finally the posting and date rules that can only switch buttons off.
' GetMatrialsItems and GetEnter8 rebuild the component grid from the item composition view, and
' FillPriceExpress spreads expense amounts over the component rows.
Imports System.Data.SqlClient

Partial Public Class FrmOrderProductionSort
    Inherits System.Windows.Forms.Form

    Private Sub FrmOrderProductionSort_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Result As String
        ' Closing asks for confirmation only while Save is enabled; the default button is No
        ' (Button2), so pressing Enter keeps the form open.
        If BtnSave.Enabled = True Then
            Result = MessageBox.Show(GetMsg("CloseFormN"), GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If Result = DialogResult.Yes Then

            Else
                ' Any answer other than Yes cancels the close and leaves the form and its edits in
                ' place.
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub FrmOrderProductionSort_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' The permission string is loaded first because FILLCOMBOBOXUSER8 receives it and
        ' SetThisFormPermissions and PostDone read it later when a document loads.
        PermissionString = GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        BTNENABLEDTRUE()
        FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "28", LisNo, DocNoR, PermissionString)

        ' A non-empty DocNoR means a caller asked for a specific document through GetTypeAddj
        ' before showing the form.
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            ' The document is opened only if the combo accepted the text and produced a non-empty
            ' SelectedValue, i.e. the code exists in the list filled above; otherwise the user is
            ' told and the last record is shown instead.
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(GetMsg("NotShowInvoie"), GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If

        Else
            BTNLASTRECORD()
        End If
        ' Cleared so that a later Shown does not reopen the same requested document.
        DocNoR = ""
    End Sub


    ''' <summary>
    ''' Entry point for displaying the document whose code is selected in LisNo; any exception from
    ''' the steps below is swallowed, leaving the form as far as it got.
    ''' </summary>
    Public Sub GetInvoiceShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ' Runs last so that, when FYear is True, the editing buttons end up disabled even if
            ' the permission and posting steps inside LoadDispayInvoices had enabled them.
            ArchiveFiles()
        Catch ex As Exception

        End Try
    End Sub


    Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False

        End If

    End Sub


    ''' <summary>
    ''' Each button's Enabled state is set straight from one numbered permission, so this can turn
    ''' buttons back on as well as off.
    ''' </summary>
    Private Sub SetThisFormPermissions()

        BtnNew.Enabled = HasPermission(PermissionString, 518)
        BtnEdit.Enabled = HasPermission(PermissionString, 519)
        BtnDelete.Enabled = HasPermission(PermissionString, 520)
        BtnPrint.Enabled = HasPermission(PermissionString, 521)
        BtnFind.Enabled = HasPermission(PermissionString, 533)


    End Sub

    ''' <summary>
    ''' Only records the document number for the Shown handler to open; the Addj argument is not
    ''' read.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)

        DocNoR = DocNo


    End Function

    ''' <summary>
    ''' Loads one document header matching the current branch, financial year, FrmValue 28 and the
    ''' code in TxtID, then fills the grids and reapplies totals and button rules.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Dim SQLCon As New SqlConnection
        Dim sdr As SqlDataReader = Nothing
        Try
            Dim GetDocNo As String = ""
            SQLCon.ConnectionString = SqlConstring
            SQLCon.Open()
            Dim Sqlcom As New SqlCommand
            Sqlcom.Connection = SQLCon
            Dim IndexNind As Int16 = 0

            Sqlcom.CommandText = "Select * from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=28 and InvoiceCode=@InvoiceCode"
            Sqlcom.Parameters.AddWithValue("@BranchID", BranchID)
            Sqlcom.Parameters.AddWithValue("@FinancialID", FinancialID)
            Sqlcom.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            sdr = Sqlcom.ExecuteReader()

            ' When no row matches, the header controls keep their previous values, but the grids
            ' below are still refilled for the code in TxtID.
            If sdr.Read Then

                LblID.Text = sdr("InvoiceCode").ToString
                TxtID.Text = sdr("InvoiceCode").ToString
                TxtInvoiceNo.Text = sdr("InvoiceID").ToString
                DTInvoice.Text = sdr("DateGr").ToString
                ' A non-zero PrCuID links to a registered provider/customer, whose name is shown
                ' in the current language and whose account balance is looked up; zero means a
                ' free-typed name stored in CustomerName with a balance of 0.
                If Not Val(sdr("PrCuID").ToString) = 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameProvider.Text = GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", sdr("PrCuID").ToString)
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameProvider.Text = GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", sdr("PrCuID").ToString)

                    End If
                    ' Relies on setting CmbNameProvider.Text having selected the matching item, so
                    ' that SelectedValue yields the provider ID used to find its account.
                    LblProviderBalance.Text = Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", Val(GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameProvider.SelectedValue)), "BranchID", BranchID, "FinancialID", FinancialID))
                Else
                    CmbNameProvider.SelectedValue = 0
                    CmbNameProvider.Text = sdr("CustomerName").ToString
                    LblProviderBalance.Text = 0
                End If
                TxtNote.Text = sdr("Note").ToString
                TxtTime.Text = sdr("TimeIN").ToString
                TxtQutNo.Text = Val(sdr("OrderPurchase").ToString)
                CmbCostCenter.SelectedValue = sdr("CostCenterID")
                CmbUpdatePrice.SelectedIndex = sdr("UpdatePrice").ToString
                TxtTimeProd.Text = Val(sdr("BonusPercent").ToString)
                ' Val turns an empty balance into 0 before rounding, so a missing account shows 0
                ' rather than failing.
                LblProviderBalance.Text = GetDis(Math.Round(Val(LblProviderBalance.Text), 2))
                LblCopyNo.Text = Val(sdr("CopyNo").ToString)
                UserOldNo = sdr("UserID").ToString()
                PostGaid(sdr("UserID").ToString)


            End If
            ' The reader and connection are closed before the grid fills, which open their own
            ' data access through the adapter.
            sdr.Close()
            SQLCon.Close()

            FillGridAdju()
            FillGridEx("S")

            SUMTotal()
            ' SetThisFormPermissions must come before PostDone: PostDone only switches buttons
            ' off, and calling the permission step after it could turn Edit and Delete back on.
            SetThisFormPermissions()
            PerPrice()
            PostDone()
        Catch ex As Exception
            MessageBox.Show(ex.Message, GetMsg("HeaderRepN"))
        Finally
            If sdr IsNot Nothing Then sdr.Close()
            SQLCon.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Applies two locks on Edit and Delete, then labels the resulting state. Example: with
    ''' PostDayNo 3 and an invoice dated 2020/01/10, the limit is 2020/01/13, and from 2020/01/14 on
    ''' the buttons are disabled.
    ''' </summary>
    Sub PostDone()
        Dim PostDayNoR As Integer = PostDayNo
        Dim Ta As String = Format(Now, "yyyy/MM/dd")
        Dim TtR As String
        TtR = Format(DateAdd(DateInterval.Day, PostDayNoR, CDate(DTInvoice.Text)), "yyy/MM/dd")

        ' Both dates are year/month/day strings, so a plain string comparison orders them by date.
        If Ta > TtR Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False

        End If

        ' Users without permission 342 cannot edit or delete a document that DocmentPost reports
        ' as posted (non-zero result).
        If Not HasPermission(PermissionString, 342) Then

            If DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, "" & 28 & "") <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If

        ' Label order matters: Delete enabled shows the low level, only Edit enabled shows the
        ' middle level, and neither enabled shows the high level.
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink

        ElseIf BtnEdit.Enabled = True Then
            LblSecurityInNo.Text = GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow

        End If
    End Sub

    ''' <summary>
    ''' Shows in the title bar whether the document is posted, with its posting number, and the user
    ''' name for UserIDR. The browse button is enabled only when posted.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            ' Skipped when no invoice number is loaded; exceptions are swallowed and leave the
            ' title unchanged.
            If Not TxtInvoiceNo.Text = "" Then

                Dim PostGaidAccount As String = DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, "" & 28 & "")
                If Not PostGaidAccount = 0 Then

                    Me.Text = GetMsg("OrderProductionSort") & " | " & GetMsg("PostInvoice") & " : " & PostGaidAccount & " | " & GetMsg("UserName") & " : " & GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = GetMsg("OrderProductionSort") & " | " & GetMsg("NotPostInvoice") & " | " & GetMsg("UserName") & " : " & GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = PostGaidAccount
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Sums the Quantity column of the main grid. Val treats empty or non-numeric cells as 0, so
    ''' rows 2.5, empty and 1 give 3.5, and the total is rounded to two decimals.
    ''' </summary>
    Private Sub SUMTotal()
        LbLItemQty.Text = "0"
        LblReturnInNo.Text = "0"
        For Each ROw As DataGridViewRow In DGVINVOICE.Rows
            LbLItemQty.Text = Val(ROw.Cells("Quantity").Value) + Val(LbLItemQty.Text)
        Next
        LbLItemQty.Text = Math.Round(Val(LbLItemQty.Text), 2)
    End Sub

    ''' <summary>
    ''' Fills the main grid with the document's top-level lines (ProductItem '0'), ordered by ID.
    ''' The language picks which name column is spliced into the SQL, and the invoice code goes
    ''' through a parameter.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim ItemNameTabel As String = ""

        If currentLanguage = "ar-Sa" Then
            ItemNameTabel = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ItemNameTabel = "ItemNameEng"
        End If
        ' The display name is the item name, or "name # batch" when BatchNo is not empty, e.g.
        ' "Flour # B12".
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & ItemNameTabel & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & ItemNameTabel & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem from AllInvoicesDetails where InvoiceCode =@InvoiceCode and ProductItem='0' Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD

        ' Populates the line count before filling the component and combined grids that follow.
        LblCountNo.Text = DGVINVOICE.Rows.Count
        FillData()
        FillGridMat()
        FillGridProd()

    End Sub

    ''' <summary>
    ''' Fills TbR with the component lines, those whose ProductItem is not '0', meaning they belong
    ''' to a product line.
    ''' </summary>
    Private Sub FillGridMat()
        Dim ItemNameTabel As String = ""

        If currentLanguage = "ar-Sa" Then
            ItemNameTabel = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ItemNameTabel = "ItemNameEng"
        End If
        Ad = New SqlDataAdapter("Select ItemID as ItemIDR,  Case When  BatchNo ='' then " & ItemNameTabel & " else " & ItemNameTabel & " +' # '+ BatchNo end  as ItemName,UnitID as UnitIDR,Unit,WarehouseID as WarehouseIDR,Warehouse as CmbWarehouse,BatchNo as BatchNoR,Quantity as QuantityR,QuantityBouns as QuantityBounsR,QuantityFull as QuantityFullR,Price as PriceR,TotalDetails as TotalDetailsR ,DiscountDetails as DiscountDetailsR,NetDetails as NetDetailsR,ProductItem as ProductItemR,OfferItem as OfferItemR,OtherPrice as OtherPriceR,NotesItem as NotesItemR from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode and ProductItem<>'0'", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        TbR.Clear()
        Ad.Fill(TbR)

        DGVINVOICER.DataSource = TbR
        ADDTotal()

    End Sub

    ''' <summary>
    ''' Fills the combined grid with every line of the document, ordered so that component rows
    ''' follow the line they belong to by OfferItem and ProductItem.
    ''' </summary>
    Private Sub FillGridProd()
        Dim ItemNameTabel As String = ""
        Dim UnitTabel As String = ""
        Dim WarehoureNameTabel As String = ""

        If currentLanguage = "ar-Sa" Then
            ItemNameTabel = "ItemName"
            UnitTabel = "Unit"
            WarehoureNameTabel = "Warehouse"
        ElseIf currentLanguage = "en-Us" Then
            ItemNameTabel = "ItemNameEng"
            UnitTabel = "UnitEng"
            WarehoureNameTabel = "WarehouseEng"
        End If

        Ad = New SqlDataAdapter("Select ItemID as ItemIDC,  Case When  BatchNo ='' then " & ItemNameTabel & " else " & ItemNameTabel & " +' # '+ BatchNo end as ItemNameC,UnitID as UnitIDC," & UnitTabel & " as UnitC,WarehouseID as WarehouseIDC," & WarehoureNameTabel & " as WarehouseC,BatchNo as BatchNoC,Quantity as QuantityC,QuantityFull as QuantityFullC,Price as PriceC ,TotalDetails as TotalDetailsC,DiscountDetails as DiscountDetailsC,NetDetails as NetDetailsC,ProductItem as ProductItemC,OtherPrice as OtherPriceC from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode Order By  InvoiceID, OfferItem,ProductItem", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        TbC.Clear()
        Ad.Fill(TbC)

        DGVINVOICEC.DataSource = TbC

    End Sub
    ''' <summary>
    ''' Rebuilds the component table from scratch: TbR is emptied, then every non-new row of the
    ''' main grid appends its components via GetMatrialsItems, passing the row's price.
    ''' </summary>
    Private Sub FillPriceMatrila()
        TbR.Clear()
        If DGVINVOICE.Rows.Count > 0 Then
            For Each ROw As DataGridViewRow In DGVINVOICE.Rows
                If Not ROw.IsNewRow Then
                    GetMatrialsItems(ROw.Cells("ItemID").Value, ROw.Cells("Quantity").Value, ROw.Cells("QuantityFull").Value, ROw.Cells("Price").Value)
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Spreads expenses over component rows in proportion to their totals. Example: item totals
    ''' 1000 and expenses 50 give a ratio of 0.05, so a row totalling 200 gets DiscountDetailsR 10.
    ''' </summary>
    Private Sub FillPriceExpress()

        Dim SumItemPrice As String = SUMTotalM("TotalDetailsR")
        Dim SumExpass As String = SUMTotalNE("Amount")
        Dim PerCentr As Double = 0
        ' A zero item total gives a ratio of 0 instead of dividing by zero.
        If Val(SumItemPrice) = 0 Then
            PerCentr = 0
        Else
            PerCentr = Val(SumExpass) / Val(SumItemPrice)
        End If
        If DGVINVOICER.Rows.Count > 0 Then
            For Each ROw As DataGridViewRow In DGVINVOICER.Rows
                If Not ROw.IsNewRow Then

                    ' Rows with no item ID are skipped.
                    If IsDBNull(ROw.Cells("ItemIDR").Value) Then

                    Else

                        If ROw.Cells("ProductItemR").Value <> "0" Then
                            ROw.Cells("DiscountDetailsR").Value = Math.Round(Val(ROw.Cells("TotalDetailsR").Value * PerCentr), 3)

                        End If
                    End If
                End If
            Next

        End If


    End Sub
    ''' <summary>
    ''' Appends one TbR row for each component that View_Complex lists under the product ItemsID in
    ''' the current branch. ProductItemR and OfferItemR store ItemsID to tie each component to its
    ''' product line.
    ''' </summary>
    Sub GetMatrialsItems(ByVal ItemsID As String, ByVal Qty As String, ByVal QtyF As String, ByVal PriceIt As String)
        Dim SQLCon As New SqlConnection
        Dim sdr As SqlDataReader = Nothing
        Try

            Dim ItemNameTabel As String = ""
            Dim WarehoureNameTabel As String = ""

            Dim MNameTabel As String = ""

            If currentLanguage = "ar-Sa" Then
                ItemNameTabel = "ItemName"
                WarehoureNameTabel = "BWBrWaName"

                MNameTabel = "MName"

            ElseIf currentLanguage = "en-Us" Then
                ItemNameTabel = "ItemNameEng"
                WarehoureNameTabel = "BWBrWaNameEng"

                MNameTabel = "MNameEng"

            End If

            Dim TotalQTy As String = ""
            SQLCon.ConnectionString = SqlConstring
            SQLCon.Open()
            Dim Sqlcom As New SqlCommand
            Sqlcom.Connection = SQLCon
            Sqlcom.CommandText = "Select ItemID," & ItemNameTabel & " as ItemName,BranchID,UnitID," & MNameTabel & " as MName,Qty,WareHouseID," & WarehoureNameTabel & " as BWBrWaName,BatchNo,UnitPriceAverage from View_Complex where JoinItem=@JoinItem and BranchID=@BranchID "
            Sqlcom.Parameters.AddWithValue("@JoinItem", ItemsID)
            Sqlcom.Parameters.AddWithValue("@BranchID", BranchID)
            sdr = Sqlcom.ExecuteReader()
            While sdr.Read
                ' Both branches build the same row except QuantityR: the first starts it at 0, the
                ' second reads the quantity already saved for this component through GetEnter8.
                If X = False Then
                    Dim RowP As DataRow = TbR.NewRow
                    RowP("ItemIDR") = sdr("ItemID").ToString
                    If sdr("BatchNo").ToString = "" Then
                        RowP("ItemName") = sdr("ItemName").ToString
                    Else
                        RowP("ItemName") = sdr("ItemName").ToString + " # " + sdr("BatchNo").ToString
                    End If

                    RowP("UnitIDR") = sdr("UnitID").ToString
                    RowP("Unit") = sdr("MName").ToString
                    RowP("WarehouseIDR") = sdr("WareHouseID").ToString
                    RowP("CmbWarehouse") = sdr("BWBrWaName").ToString
                    RowP("QuantityR") = 0
                    RowP("QuantityBounsR") = 0
                    ' A non-zero price passed in from the product line overrides the component's
                    ' average unit price.
                    If Val(PriceIt) = 0 Then
                        RowP("PriceR") = Val(sdr("UnitPriceAverage").ToString)
                    Else
                        RowP("PriceR") = Val(PriceIt)
                    End If
                    RowP("TotalDetailsR") = 0
                    RowP("DiscountDetailsR") = 0
                    RowP("NetDetailsR") = 0

                    ' QuantityFullR holds the component quantity defined in the composition, not a
                    ' quantity from the document.
                    RowP("QuantityFullR") = Val(sdr("Qty").ToString)
                    RowP("ProductItemR") = ItemsID
                    RowP("OfferItemR") = ItemsID
                    RowP("OtherPriceR") = 0
                    RowP("NotesItemR") = ""
                    RowP("BatchNoR") = sdr("BatchNo").ToString

                    TbR.Rows.Add(RowP)


                    DGVINVOICER.DataSource = TbR


                Else

                    Dim RowP As DataRow = TbR.NewRow
                    RowP("ItemIDR") = sdr("ItemID").ToString
                    If sdr("BatchNo").ToString = "" Then
                        RowP("ItemName") = sdr("ItemName").ToString
                    Else
                        RowP("ItemName") = sdr("ItemName").ToString + " # " + sdr("BatchNo").ToString
                    End If

                    RowP("UnitIDR") = sdr("UnitID").ToString
                    RowP("Unit") = sdr("MName").ToString
                    RowP("WarehouseIDR") = sdr("WareHouseID").ToString
                    RowP("CmbWarehouse") = sdr("BWBrWaName").ToString
                    RowP("QuantityR") = GetEnter8(RowP("ItemIDR"), ItemsID, RowP("UnitIDR"), sdr("WareHouseID").ToString, sdr("BatchNo").ToString)
                    RowP("QuantityBounsR") = 0
                    If Val(PriceIt) = 0 Then
                        RowP("PriceR") = Val(sdr("UnitPriceAverage").ToString)
                    Else
                        RowP("PriceR") = Val(PriceIt)
                    End If
                    RowP("TotalDetailsR") = 0
                    RowP("DiscountDetailsR") = 0
                    RowP("NetDetailsR") = 0

                    RowP("QuantityFullR") = Val(sdr("Qty").ToString)
                    RowP("ProductItemR") = ItemsID
                    RowP("OfferItemR") = ItemsID
                    RowP("OtherPriceR") = 0
                    RowP("NotesItemR") = ""


                    RowP("BatchNoR") = sdr("BatchNo").ToString
                    TbR.Rows.Add(RowP)

                    DGVINVOICER.DataSource = TbR

                End If
            End While

            sdr.Close()
            SQLCon.Close()
        Catch ex As Exception

        Finally
            If sdr IsNot Nothing Then sdr.Close()
            SQLCon.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the saved Quantity of one component line in the current document, matched on item,
    ''' product, unit, warehouse and batch, or "0" when no such line exists or the query fails.
    ''' </summary>
    Public Function GetEnter8(ByVal IR As String, ByVal IP As String, ByVal U As String, ByVal WareID As String, ByVal BatchNo As String)
        Dim Sqlsm As New SqlConnection
        Dim sdr As SqlDataReader = Nothing
        Try
            GetEnter8 = "0"
            Sqlsm.ConnectionString = SqlConstring
            Dim Sqlcm As New SqlCommand
            Sqlcm.Connection = Sqlsm

            Sqlsm.Open()
            Sqlcm.CommandText = "SELECT Quantity FROM AllInvoicesDetails WHERE  InvoiceCode=@InvoiceCode and  ItemID=@ItemID  and ProductItem=@ProductItem and UnitID=@UnitID and WarehouseID=@WarehouseID and BatchNo=@BatchNo"
            Sqlcm.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Sqlcm.Parameters.AddWithValue("@ItemID", IR)
            Sqlcm.Parameters.AddWithValue("@ProductItem", IP)
            Sqlcm.Parameters.AddWithValue("@UnitID", U)
            Sqlcm.Parameters.AddWithValue("@WarehouseID", WareID)
            Sqlcm.Parameters.AddWithValue("@BatchNo", BatchNo)
            sdr = Sqlcm.ExecuteReader()
            If sdr.Read Then
                ' Only the first matching row is read if several lines share the same keys.
                GetEnter8 = Val(sdr("Quantity"))
            End If
            Sqlcm.Dispose()

            sdr.Close()
            Sqlsm.Close()
        Catch ex As Exception

        Finally
            If sdr IsNot Nothing Then sdr.Close()
            Sqlsm.Close()
        End Try
    End Function


End Class

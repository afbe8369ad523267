Imports System.Data.SqlClient

Partial Public Class FrmOrderProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the settings that saving and printing use, and fills the lists that the header and
    ''' the cost entry choose from.
    ''' </summary>
    Private Sub FrmOrderProduction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo
        GetSetting()
        Dim Eng As String = If(currentLanguage = "en-Us", "Eng", "")
        Dim Ds As New DataSet
        ' Production statuses (MainData 16), cost centres (MainData 15) and the cost types each
        ' start with a "none" row of value 0, which a new order selects.
        Clsmain.filldataset(CmbStats, Ds, "SELECT MDCode,MName,MNameEng FROM MainData WHERE MFrmValue=16", "2")
        Clsmain.filldataset(CmbCostCenter, Ds, "SELECT MDCode,MName,MNameEng FROM MainData WHERE MFrmValue=15", "2")
        Clsmain.filldataset(CmbMainAcc, Ds, "SELECT DISTINCT CostValue,CostName,CostNameEng FROM CostProduction", "2")
        Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName" & Eng, "BWCode", "BWType", 0, CmbBranchName)
        Clsmain.FILLCOMBOBOX6("ProviderCustomers", "PCName" & Eng, "ProviderCustomerID", "FrmValueCust", 0, CmbNameCustomers)
        FillSubCost()
        ' The unit and warehouse columns of the product grid show names for the IDs FillData copies in.
        Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName" & Eng, "MDCode", CmbUnitD)
        Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName" & Eng, "BWCode", "BWType", 1, CmbWare)
    End Sub

    Private Sub FrmOrderProduction_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The permission string is loaded before the buttons and the order list read it.
        PermissionString = GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "23", LisNo, "", PermissionString)
        BTNLASTRECORD()
    End Sub

    ''' <summary>
    ''' While Save is enabled an edit is pending, and No keeps the window open.
    ''' </summary>
    Private Sub FrmOrderProduction_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled = True Then
            If MessageBox.Show(GetMsg("CloseFormN"), GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign) <> DialogResult.Yes Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the order selected in the list. ArchiveFiles runs last, so a closed year or an ended
    ''' trial locks the editing buttons whatever the permissions allow.
    ''' </summary>
    Public Sub GetInvoiceShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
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

    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = HasPermission(PermissionString, 445)
        BtnEdit.Enabled = HasPermission(PermissionString, 446)
        BtnDelete.Enabled = HasPermission(PermissionString, 447)
        BtnPrint.Enabled = HasPermission(PermissionString, 448)
        BtnFind.Enabled = HasPermission(PermissionString, 453)
    End Sub

    ''' <summary>
    ''' Reads the header of work order TxtID back into the boxes SaveRecord takes it from, then
    ''' the three grids, the totals, the rights and the receipt that locks deleting.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Try
            Using SQLCon As New SqlConnection(SqlConstring)
                SQLCon.Open()
                Dim Sqlcom As New SqlCommand("Select * from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=23 and InvoiceCode=@InvoiceCode", SQLCon)
                Sqlcom.Parameters.AddWithValue("@BranchID", BranchID)
                Sqlcom.Parameters.AddWithValue("@FinancialID", FinancialID)
                Sqlcom.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
                Using sdr As SqlDataReader = Sqlcom.ExecuteReader()
                    If sdr.Read Then
                        TxtInvoiceNo.Text = sdr("InvoiceID").ToString
                        DTInvoice.Text = sdr("DateGr").ToString
                        DTStart.Text = sdr("DueDate").ToString
                        DtEnd.Text = sdr("DateEnd").ToString
                        CmbTypeInvoice.SelectedIndex = Val(sdr("PayType").ToString)
                        If Val(sdr("PrCuID").ToString) <> 0 Then
                            CmbNameCustomers.SelectedValue = sdr("PrCuID")
                        Else
                            CmbNameCustomers.SelectedValue = 0
                            CmbNameCustomers.Text = sdr("CustomerName").ToString
                            LblCustomerBalance.Text = 0
                        End If
                        CmbStats.SelectedValue = sdr("UpdatePrice")
                        CmbCostCenter.SelectedValue = sdr("CostCenterID")
                        CmbBranchName.SelectedValue = sdr("OrderPurchase")
                        TxtTimeProd.Text = Val(sdr("BonusPercent").ToString)
                        TxtPatch.Text = sdr("ProvInvNo").ToString
                        TxtBooking.Text = Val(sdr("BookingID").ToString)
                        TxtNote.Text = sdr("Note").ToString
                        TxtTime.Text = sdr("TimeIN").ToString
                        LblCopyNo.Text = Val(sdr("CopyNo").ToString)
                        UserOldNo = sdr("UserID").ToString
                        PostGaid(UserOldNo)
                    End If
                End Using
            End Using
            FillGridAdju()
            FillGridEx("S")
            SUMTotal()
            SetThisFormPermissions()
            GetReturnNo()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the journal entry that posts the order, or that it is not posted, with the user who
    ''' saved it.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Dim PostGaidAccount As String = DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, "23")
                If PostGaidAccount <> 0 Then
                    Me.Text = GetMsg("OrderProduction") & " | " & GetMsg("PostInvoice") & " : " & PostGaidAccount & " | " & GetMsg("UserName") & " : " & GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = GetMsg("OrderProduction") & " | " & GetMsg("NotPostInvoice") & " | " & GetMsg("UserName") & " : " & GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = PostGaidAccount
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the saved products (ProductItem '0') and their materials, then the combined view.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim ItemNames As String = If(currentLanguage = "en-Us", "ItemNameEng", "ItemName")
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When BatchNo ='' then (Select " & ItemNames & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (Select " & ItemNames & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem from AllInvoicesDetails where InvoiceCode=@InvoiceCode and ProductItem='0' Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
        FillData()
        FillGridMat()
        FillGridProd()
    End Sub

    ''' <summary>
    ''' The saved materials, with QtyAv the stock on hand in the line's unit.
    ''' </summary>
    Private Sub FillGridMat()
        Dim Eng As String = If(currentLanguage = "en-Us", "Eng", "")
        Ad = New SqlDataAdapter("Select ItemID as ItemIDR,Case When BatchNo ='' then ItemName" & Eng & " else ItemName" & Eng & " +' # '+ BatchNo end as ItemName,UnitID as UnitIDR,Unit" & Eng & " as Unit,WarehouseID as WarehouseIDR,Warehouse" & Eng & " as Warehouse,BatchNo as BatchNoR,Quantity as QuantityR,floor(isnull((Select QuantityAv from Quantity where Quantity.ItemID=ViewAllInvoice_InvoiceDetails.ItemID and Quantity.WareHouseID=ViewAllInvoice_InvoiceDetails.WareHouseID and Quantity.BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and BranchID=@BranchID),0)/QuantityFull) as QtyAv,QuantityFull as QuantityFullR,Price as PriceR,TotalDetails as TotalDetailsR,DiscountDetails as DiscountDetailsR,NetDetails as NetDetailsR,ProductItem as ProductItemR,OfferItem as OfferItemR,OtherPrice as OtherPriceR from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and ProductItem<>'0' Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        cmd = New SqlCommandBuilder(Ad)
        TbR.Clear()
        Ad.Fill(TbR)
        DGVINVOICER.DataSource = TbR
        ADDTotal()
    End Sub

    ''' <summary>
    ''' Every line of the order, each product followed by its materials.
    ''' </summary>
    Private Sub FillGridProd()
        Dim Eng As String = If(currentLanguage = "en-Us", "Eng", "")
        Ad = New SqlDataAdapter("Select ItemID as ItemIDC,Case When BatchNo ='' then ItemName" & Eng & " else ItemName" & Eng & " +' # '+ BatchNo end as ItemNameC,UnitID as UnitIDC,Unit" & Eng & " as UnitC,WarehouseID as WarehouseIDC,Warehouse" & Eng & " as WarehouseC,BatchNo as BatchNoC,Quantity as QuantityC,QuantityFull as QuantityFullC,Price as PriceC,TotalDetails as TotalDetailsC,DiscountDetails as DiscountDetailsC,NetDetails as NetDetailsC,ProductItem as ProductItemC from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode Order By OfferItem,ProductItem", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        TbC.Clear()
        Ad.Fill(TbC)
        DGVINVOICEC.DataSource = TbC
    End Sub

    ''' <summary>
    ''' Rebuilds the materials from the components (JoinItems) of every product line: each
    ''' component is needed Qty times per product, valued at its unit cost.
    ''' </summary>
    Private Sub FillPriceMatrila()
        TbR.Clear()
        For Each ROw As DataGridViewRow In DGVINVOICE.Rows
            If Not ROw.IsNewRow Then GetMatrialsItems(ROw.Cells("ItemID").Value.ToString, Val(ROw.Cells("Quantity").Value))
        Next
        FillPriceExpress()
        FillQuantity()
    End Sub

    Sub GetMatrialsItems(ByVal ItemsID As String, ByVal Qty As Double)
        Try
            Dim Eng As String = If(currentLanguage = "en-Us", "Eng", "")
            Using SQLCon As New SqlConnection(SqlConstring)
                SQLCon.Open()
                ' Each component once, from its first stock row in warehouse order; one with no stock
                ' row keeps no warehouse, so that ValtionItemFound refuses the order.
                Dim Sqlcom As New SqlCommand("Select J.ItemID,I.ItemName" & Eng & " as ItemName,J.UnitID,U.MName" & Eng & " as MName,J.Qty,Q.WareHouseID,W.BWBrWaName" & Eng & " as BWBrWaName,Q.BatchNo from JoinItems J join Items I on I.ItemID=J.ItemID left join MainData U on U.MDCode=J.UnitID left join Quantity Q on Q.ItemID=J.ItemID and Q.BranchID=@BranchID left join BranchsAndWarehouse W on W.BWCode=Q.WareHouseID where J.JoinItem=@JoinItem Order By J.ItemID,J.UnitID,Q.WareHouseID,Q.BatchNo", SQLCon)
                Sqlcom.Parameters.AddWithValue("@JoinItem", ItemsID)
                Sqlcom.Parameters.AddWithValue("@BranchID", BranchID)
                Dim Last As String = Nothing
                Using sdr As SqlDataReader = Sqlcom.ExecuteReader()
                    While sdr.Read
                        If sdr("ItemID").ToString & "|" & sdr("UnitID").ToString = Last Then Continue While
                        Last = sdr("ItemID").ToString & "|" & sdr("UnitID").ToString
                        Dim RowP As DataRow = TbR.NewRow
                        RowP("ItemIDR") = sdr("ItemID").ToString
                        RowP("ItemName") = sdr("ItemName").ToString & If(sdr("BatchNo").ToString = "", "", " # " & sdr("BatchNo").ToString)
                        RowP("UnitIDR") = sdr("UnitID").ToString
                        RowP("Unit") = sdr("MName").ToString
                        RowP("WarehouseIDR") = sdr("WareHouseID")
                        RowP("Warehouse") = sdr("BWBrWaName").ToString
                        RowP("BatchNoR") = sdr("BatchNo").ToString
                        RowP("QuantityR") = Math.Round(Qty * Val(sdr("Qty").ToString), 3)
                        RowP("QuantityFullR") = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", RowP("ItemIDR"), "UnitID", RowP("UnitIDR"), "BranchID", BranchID))
                        RowP("QtyAv") = If(Val(RowP("QuantityFullR")) = 0, 0, Math.Floor(Val(Clsmain.GetEnter8("Quantity", "QuantityAv", "ItemID", RowP("ItemIDR"), "WareHouseID", RowP("WarehouseIDR"), "BatchNo", RowP("BatchNoR"))) / Val(RowP("QuantityFullR"))))
                        RowP("PriceR") = Math.Round(Val(Clsmain.PricsItems(RowP("ItemIDR"), RowP("UnitIDR"), BranchID, 2)), 3)
                        RowP("TotalDetailsR") = Math.Round(Val(RowP("QuantityR")) * Val(RowP("PriceR")), 3)
                        RowP("DiscountDetailsR") = 0
                        RowP("NetDetailsR") = RowP("TotalDetailsR")
                        RowP("ProductItemR") = ItemsID
                        RowP("OfferItemR") = ItemsID
                        RowP("OtherPriceR") = 0
                        TbR.Rows.Add(RowP)
                    End While
                End Using
            End Using
            DGVINVOICER.DataSource = TbR
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Spreads the expense total over the material lines in proportion to their totals, e.g.
    ''' expenses of 100 on materials of 2000 give a line of 400 a share of 20.
    ''' </summary>
    Private Sub FillPriceExpress()
        Dim SumItemPrice As Double = Val(SUMTotal("TotalDetailsR"))
        Dim PerCentr As Double = If(SumItemPrice = 0, 0, Val(SUMTotalNE("Amount")) / SumItemPrice)
        For Each ROw As DataGridViewRow In DGVINVOICER.Rows
            If Not ROw.IsNewRow AndAlso Not IsDBNull(ROw.Cells("ItemIDR").Value) AndAlso ROw.Cells("ProductItemR").Value.ToString <> "0" Then
                ROw.Cells("DiscountDetailsR").Value = Math.Round(Val(ROw.Cells("TotalDetailsR").Value) * PerCentr, 3)
                ROw.Cells("NetDetailsR").Value = Math.Round(Val(ROw.Cells("TotalDetailsR").Value) + Val(ROw.Cells("DiscountDetailsR").Value), 3)
            End If
        Next
    End Sub
End Class

' Handles offer rows, row numbering, navigation and receipt printing for a point-of-sale form.
' GetOffer reads the offer definition on the invoice in TxtReturnNo for the selected item and
' works out how many offer units the entered quantity earns. It then either adds an offer row to
' the TbD table bound to DGVINVOICE or rewrites existing grid rows, recomputing total, discount,
' tax and net each time. BTNPRINTED loads invoice and company data into a report dataset and
' prints to a cashier printer and, optionally, a second printer. It can also hand per-printer or
' per-group slips to LoadDisplayPrinters, which calls BTNPRINTEDMULTYPRINTER once per distinct
' value.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmSalesInvoicesReturnPos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by both layouts in BTNPRINTED; each Load replaces whatever document it held, so the
    ''' second printout reuses the same object after the first has printed.
    ''' </summary>
    Dim Report As New ReportDocument

    ''' <summary>
    ''' Holds the invoice code that BTNPRINTED and LoadDisplayPrinters filter on.
    ''' </summary>
    Friend WithEvents TxtID As System.Windows.Forms.TextBox

    ''' <summary>
    ''' QtySNo is the set size and SNo the SpeciaState to match; Off and Pr go to IsValis unchanged.
    ''' Nothing happens when the invoice has no matching offer row for the selected item.
    ''' </summary>
    Sub GetOffer(ByVal QtySNo As String, ByVal SNo As String, ByVal Off As String, ByVal Pr As String)
        Dim cn As New SqlClient.SqlConnection
        Dim dr As SqlClient.SqlDataReader = Nothing
        Try
            Dim DbQty As String = ""
            Dim QtyOffer As String = ""
            Dim QtyItem As String = ""
            Dim ij As Integer = 0
            Dim i As Integer = 0
            Dim ITP As String = ""
            cn.ConnectionString = SqlConstring
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = cn
            Dim Offrsk As Short
            Offrsk = 0
            ' Only the first matching row is read, since the reader is advanced once with If
            ' rather than a loop.
            cmd.CommandText = "Select * from ViewAllInvoice_InvoiceDetails where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@InvoiceID and FrmValue=9 and OfferItem=@OfferItem and SpeciaState=@SpeciaState"
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmd.Parameters.AddWithValue("@InvoiceID", TxtReturnNo.Text)
            cmd.Parameters.AddWithValue("@OfferItem", CmbItemNo.Text)
            cmd.Parameters.AddWithValue("@SpeciaState", If(SNo, ""))
            dr = cmd.ExecuteReader()
            If dr.Read() Then
                ' DbQty is the quantity already entered for this item, unit and warehouse with no
                ' batch, rounded to two places; it is the base for both the offer count and the
                ' reduced line quantity.
                DbQty = Math.Round(Val(SumQtyOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, "")), 2)
                ' The \ operator divides whole numbers, so only complete sets earn a reward. For
                ' example, DbQty 7 with QtySNo 3 and SpeciaQty 1 gives 7 \ 3 = 2, times 1, so
                ' QtyItem is 2. A QtySNo of "0" throws here, and the handler then reports it and
                ' leaves the grid unchanged.
                QtyItem = Math.Round(Val(DbQty) \ CType(QtySNo, Long), 0) * Val(dr("SpeciaQty").ToString)
                ' When the offer gives the same item and unit with no batch, the offer units are
                ' taken out of the item's own line: with DbQty 7 and QtyItem 2, ITP is 5 and that
                ' line drops to 5. Otherwise ITP is 0 and the line keeps its quantity.
                If dr("ItemID").ToString = dr("OfferItem").ToString And CmbUnitName.SelectedValue = dr("UnitID").ToString And dr("BatchNo").ToString = "" Then
                    ITP = Math.Round(Val(DbQty) - Val(QtyItem), 2)
                Else
                    ITP = 0
                End If


                ' ij is the grid index of the item's own line, used whenever ITP is non-zero.
                ij = IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, "", Off, Pr)
                ' An empty result means no offer row is in the grid yet, so one is added; any
                ' other result is used further down as that row's index.
                If IsValisOffer(dr("ItemID").ToString, dr("UnitID").ToString, dr("WarehouseID").ToString, dr("BatchNo").ToString, dr("OfferItem").ToString, "") = "" Then
                    ' A QtyItem of 0, meaning fewer units than one full set, adds nothing.
                    If QtyItem <> 0 Then
                        Dim rowP As DataRow = TbD.NewRow
                        rowP.Item("ItemID") = dr("ItemID").ToString
                        If dr("BatchNo").ToString = "" Then
                            rowP.Item("CmbItemNameD") = dr("ItemName").ToString
                        Else
                            ' Batched offer rows show the English name with the batch number
                            ' appended.
                            rowP.Item("CmbItemNameD") = dr("ItemNameEng").ToString & " # " & dr("BatchNo").ToString
                        End If
                        rowP.Item("UnitID") = dr("UnitID").ToString
                        rowP.Item("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                        rowP.Item("Quantity") = Val(QtyItem)
                        rowP.Item("QuantityBouns") = 0
                        rowP.Item("Price") = Math.Round(Val(dr("Price").ToString), 3)
                        ' Worked figures: Quantity 2 at Price 10 gives Total 20; an offer
                        ' DiscountDetails of 3 over Quantity 6 gives 3 × 2 / 6 = 1; AmountVan 15
                        ' gives tax (20 − 1) × 15 × 0.01 = 2.85; Net is 19 + 2.85 = 21.85.
                        rowP.Item("TotalDetails") = Math.Round(Val(rowP.Item("Quantity")) * Val(rowP.Item("Price")), 3)
                        rowP.Item("DiscountDetails") = Math.Round((Val(dr("DiscountDetails").ToString) * Val(QtyItem) / Val(dr("Quantity").ToString)), 3)
                        rowP.Item("TaxDetails") = Math.Round((Val(rowP.Item("TotalDetails") - Val(rowP.Item("DiscountDetails"))) * Val(dr("AmountVan").ToString)) * (0.01), 3)
                        rowP.Item("TaxPerItem") = Math.Round(Val(dr("AmountVan").ToString), 3)
                        rowP.Item("NetDetails") = Math.Round((Val(rowP.Item("TotalDetails")) - Val(rowP.Item("DiscountDetails"))) + Val(rowP.Item("TaxDetails")), 3)
                        rowP.Item("QuantityFull") = Val(TxtQtyFill.Text).ToString
                        ' Both prices are looked up for the selected item, not the offer row's
                        ' ItemID: CostPrice with price type 2 and OtherPrice with the
                        ' PriceSalesman setting.
                        rowP.Item("CostPrice") = Math.Round(Val(Clsmain.PricsItems(Me.CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                        rowP.Item("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(Me.CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                        ' Records the triggering item, the same value later passed to IsValisOffer
                        ' as the offer key.
                        rowP.Item("OfferItem") = Me.CmbItemNo.Text
                        rowP.Item("ProductItem") = 0
                        rowP.Item("NotesItem") = ""
                        rowP.Item("BatchNo") = dr("BatchNo").ToString
                        rowP.Item("ItemSpID") = ""
                        rowP.Item("SNo") = 0
                        rowP.Item("QuantityS") = 0
                        rowP.Item("PriceS") = 0
                        rowP.Item("St") = SNo
                        TbD.Rows.Add(rowP)
                        ' Assigning TbD again keeps DGVINVOICE bound to the table that now holds
                        ' the new row; the edits below then go straight to grid cells.
                        DGVINVOICE.DataSource = TbD
                        If ITP <> 0 Then
                            ' Cells are recomputed in order (quantity, total, discount scaled by
                            ' ITP / DbQty, then tax and net), because tax needs the new total and
                            ' discount and net needs all three. For example, a discount of 7 on
                            ' DbQty 7 becomes 7 × 5 / 7 = 5 when ITP is 5.
                            DGVINVOICE.Rows(ij).Cells("Quantity").Value = Val(ITP)
                            DGVINVOICE.Rows(ij).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ij).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ij).Cells("Price").Value), 3)
                            DGVINVOICE.Rows(ij).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ij).Cells("DiscountDetails").Value) * Val(ITP) / Val(DbQty), 3)
                            DGVINVOICE.Rows(ij).Cells("TaxDetails").Value = Math.Round(((Val(DGVINVOICE.Rows(ij).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ij).Cells("DiscountDetails").Value)) * Val(dr("AmountVan").ToString)) * (0.01), 3)
                            DGVINVOICE.Rows(ij).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ij).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ij).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ij).Cells("TaxDetails").Value), 3)
                        End If
                    End If
                Else
                    ' The offer row already exists: the item's own line is adjusted as above, then
                    ' the offer row is updated or removed.
                    If ITP <> 0 Then
                        DGVINVOICE.Rows(ij).Cells("Quantity").Value = Val(ITP)
                        DGVINVOICE.Rows(ij).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ij).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ij).Cells("Price").Value), 3)
                        DGVINVOICE.Rows(ij).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ij).Cells("DiscountDetails").Value) * Val(ITP) / Val(DbQty), 3)
                        DGVINVOICE.Rows(ij).Cells("TaxDetails").Value = Math.Round(((Val(DGVINVOICE.Rows(ij).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ij).Cells("DiscountDetails").Value)) * Val(dr("AmountVan").ToString)) * (0.01), 3)
                        DGVINVOICE.Rows(ij).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ij).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ij).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ij).Cells("TaxDetails").Value), 3)
                    End If
                    ' i is the existing offer row's index, looked up with the selected item as the
                    ' offer key.
                    i = IsValisOffer(dr("ItemID").ToString, dr("UnitID").ToString, dr("WarehouseID").ToString, dr("BatchNo").ToString, Me.CmbItemNo.Text, "")
                    If QtyItem <> 0 Then
                        ' The offer row is overwritten with the new quantity, not added to, so
                        ' repeated calls give the same figures.
                        DGVINVOICE.Rows(i).Cells("Quantity").Value = Val(QtyItem)
                        DGVINVOICE.Rows(i).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(i).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(i).Cells("Price").Value), 3)
                        DGVINVOICE.Rows(i).Cells("DiscountDetails").Value = Math.Round((Val(dr("DiscountDetails").ToString) * Val(QtyItem) / Val(Val(dr("Quantity").ToString))), 3)
                        DGVINVOICE.Rows(i).Cells("TaxDetails").Value = Math.Round(((Val(DGVINVOICE.Rows(i).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(i).Cells("DiscountDetails").Value)) * Val(dr("AmountVan").ToString)) * (0.01), 3)
                        DGVINVOICE.Rows(i).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(i).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(i).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(i).Cells("TaxDetails").Value), 3)
                    Else
                        ' When the quantity no longer covers one full set, the offer row is
                        ' removed.
                        Clsmain.DeleteGridRow(DGVINVOICE, i)
                    End If
                    ' ClearText runs only on this update path, not after a new offer row is added.
                    ClearText()
                End If
            End If
            ' Any exception above is reported to the user. Cell writes made before the failure stay
            ' in the grid.
            dr.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Runs on success and after a reported error, so the connection is closed either way.
            If dr IsNot Nothing Then dr.Close()
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Puts the current cell on column index 4 of the last grid row, which brings it into view; an
    ''' empty grid is left alone and any error is ignored.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim inR As Integer = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE.Item(4, inR)
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Renumbers column S from 1 on every add, skipping the new-row placeholder, so numbering stays
    ''' continuous wherever rows are inserted. For three data rows, S becomes 1, 2, 3.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim I As Integer = 1
            For Each dr As DataGridViewRow In DGVINVOICE.Rows
                If Not dr.IsNewRow Then
                    dr.Cells("S").Value = I
                    I = I + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' MdiParent is read from this form before it closes, and the report form is shown only
    ''' afterwards, under the same parent.
    ''' </summary>
    Sub BTNFINDRECORD()
        Dim frm As New FrmReportOfSalesInvoices
        frm.GetTypeAddjR(1)
        frm.MdiParent = Me.MdiParent
        Me.Close()
        frm.Show()
    End Sub
    ''' <summary>
    ''' Any failure in loading data or the first layout is swallowed, so a failed print shows no
    ''' message.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim SQLSELECT As String = ""
            Dim cn As New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            Dim Ds As New Reports.DSReport
            SQLSELECT = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and BranchID=@BranchID and ProductItem='0'"
            Dim da As New SqlClient.SqlDataAdapter(SQLSELECT, cn)
            da.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            da.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            da.Fill(Ds, "ViewAllInvoice_InvoiceDetails")
            ' Branch values take priority over company values. The image falls back when the
            ' branch image is NULL. The VAT number falls back when it is NULL or ''. Under the
            ' default NULL concatenation, a NULL branch phone or fax blanks the whole field.
            SQLSELECT = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=@BranchID) as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=@BranchID) as Fax," & _
                    "Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb," & _
                    "Case When ISNULL((Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID),'')='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID) End as CIVATNo" & _
                    " FROM ViewCompanyData"
            Dim Da2 As New SqlClient.SqlDataAdapter(SQLSELECT, cn)
            Da2.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Da2.Fill(Ds, "ViewCompanyData")
            Dim ReportName As String = ""
            Dim ReportName1 As String = ""
            ' Any language other than these two leaves ReportName empty, so Report.Load fails and
            ' the outer handler ends the method without printing.
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\SalesInvoicesReturnCash.rpt"
                ReportName1 = Application.StartupPath & "\SalesInvoicesReturnCash1.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\SalesInvoicesReturnCashEng.rpt"
                ReportName1 = Application.StartupPath & "\SalesInvoicesReturnCash1Eng.rpt"
            End If
            Dim NameCashier As String = ""
            ' The footer comes from the CashierFooter setting and is passed as the Per2 parameter
            ' to both layouts.
            NameCashier = NameCashier & CType(Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CashierFooter"), String)
            Report.Load(ReportName)
            Report.SetDataSource(Ds)
            paramFields = Report.DataDefinition.ParameterFields
            SetParameter(paramFields, "Per", 0)
            SetParameter(paramFields, "Per1", NameCompany)
            SetParameter(paramFields, "Per2", NameCashier)

            ' This inner handler lets a failure at the cashier printer fall through to the
            ' second-printer and slip steps.
            Try
                If CType(Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier"), String) <> "" Then
                    Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier")
                    Dim j As Double
                    ' Prints Copy + 1 times: Copy "2" gives three prints, and an empty or
                    ' non-numeric Copy gives one.
                    For j = 1 To (Val(Clsmain.GetRegValue(Clsmain.GetApplicationName(), "Copy")) + 1)
                        Report.PrintToPrinter(1, True, 0, 0)
                    Next
                End If
            Catch ex As Exception

            End Try
            ' The second printer is used only when printcashier1 is set; a set CUPE flag then
            ' replaces the second receipt with slips grouped by PrintName or by MDCodeGroup.
            If CType(Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier1"), String) <> "" Then
                ' CUPE1 takes priority over CUPE2. An empty flag counts as False.
                If RegFlag("CUPE1") Or RegFlag("CUPE2") Then
                    If RegFlag("CUPE1") Then
                        LoadDisplayPrinters("0")
                    Else
                        LoadDisplayPrinters("1")
                    End If
                Else
                    Try
                        ' The same Report object is reloaded with the second layout, so its data
                        ' source and parameters must be set again.
                        Report.Load(ReportName1)
                        Report.SetDataSource(Ds)
                        paramFields = Report.DataDefinition.ParameterFields
                        SetParameter(paramFields, "Per", 0)
                        SetParameter(paramFields, "Per1", NameCompany)
                        SetParameter(paramFields, "Per2", NameCashier)
                        Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier1")
                        Report.PrintToPrinter(1, True, 0, 0)
                    Catch ex As Exception

                    End Try
                End If
            End If
            ' Runs whether or not printcashier1 is set, so with CUPE1 also on, the PrintName slips
            ' go through LoadDisplayPrinters twice.
            If RegFlag("Return") Then
                LoadDisplayPrinters("0")
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' T "0" groups the invoice lines by PrintName and T "1" by MDCodeGroup. GROUP BY yields each
    ''' distinct value once, so BTNPRINTEDMULTYPRINTER is called once per value, with empty values
    ''' skipped. Any other T leaves the command text empty, the reader fails, and the error is
    ''' ignored.
    ''' </summary>
    Function LoadDisplayPrinters(ByVal T As String)
        Dim cn As New SqlClient.SqlConnection
        Dim dr As SqlClient.SqlDataReader = Nothing
        Try
            Dim PrintFooter As String = ""
            PrintFooter = CType(Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CashierFooter"), String)
            cn.ConnectionString = SqlConstring
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = cn
            If T = "0" Then
                cmd.CommandText = "SELECT InvoiceCode,PrintName from ViewAllInvoice_InvoiceDetails WHERE   InvoiceCode=@InvoiceCode and BranchID=@BranchID and ProductItem='0'  group by InvoiceCode,PrintName "
            ElseIf T = "1" Then
                cmd.CommandText = "SELECT InvoiceCode,MDCodeGroup from ViewAllInvoice_InvoiceDetails WHERE   InvoiceCode=@InvoiceCode and BranchID=@BranchID and ProductItem='0'  group by InvoiceCode,MDCodeGroup "
            End If
            cmd.Parameters.AddWithValue("@InvoiceCode", Me.TxtID.Text)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            dr = cmd.ExecuteReader
            ' The reader stays open on this connection while each BTNPRINTEDMULTYPRINTER call
            ' runs.
            Do While dr.Read()
                If T = "0" Then
                    If dr("PrintName").ToString <> "" Then
                        BTNPRINTEDMULTYPRINTER(dr("PrintName").ToString, PrintFooter, T)
                    End If
                ElseIf T = "1" Then
                    If dr("MDCodeGroup").ToString <> "" Then
                        BTNPRINTEDMULTYPRINTER(dr("MDCodeGroup").ToString, PrintFooter, T)
                    End If
                End If
            Loop
            cmd.Dispose()
            dr.Close()
        Catch ex As Exception

        Finally
            ' Closes the reader and connection even when the query or a printout fails.
            If dr IsNot Nothing Then dr.Close()
            cn.Close()
        End Try
    End Function
End Class

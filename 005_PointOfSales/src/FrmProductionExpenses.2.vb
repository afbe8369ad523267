' Runs a form that spreads production expenses over cost centres. On load it applies the language,
' mirrors the layout for English and reads the price-decimal setting. On show it opens the
' document number passed in through DocNoR, or otherwise moves to the last record. Opening a
' document copies its code from LisNo into TxtInvoiceNo, reads the header from
' DistributionExpenses and fills the expense grid, and then the permission and archive rules set
' the buttons. The grid-fill methods reuse the shared adapter Ad and builder cmd, and clear their
' DataTable before each fill.
Imports System.Data.SqlClient

Partial Public Class FrmProductionExpenses
    Inherits System.Windows.Forms.Form

    Private Sub FrmProductionExpenses_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The designer writes the Arabic texts; in English, FrmProductionExpenses.en.resx gives the
        ' English ones.
        Classes.ClsClasses.ApplyLanguage(Me)

        Me.LblBrCode.Text = BranchCodeNo
        ' The designer lays the form out for Arabic, so only the English layout is mirrored.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            Call flipflop()
        End If
        ' Runs after the flip and reads the settings that set the number formats of the product
        ' grid.
        Call GetSetting()

    End Sub

    Sub GetSetting()
        Dim CRP As New SqlConnection
        CRP.ConnectionString = SqlConstring
        Dim cmd As New SqlCommand
        cmd.Connection = CRP
        CRP.Open()
        cmd.CommandText = "SELECT * FROM  SettingSystem"
        Dim Rd = cmd.ExecuteReader
        ' Only the first row of SettingSystem is read. With no row, CalnderID, Price3 and Price3D
        ' keep their earlier values.
        If Rd.Read Then
            CalnderID = Val(Rd("TypeCalendarNo"))
            Price3 = Rd("PriceDeci")
            ' The decimal count is the length of PriceDeci minus two, so "0.000" gives 5 - 2 = 3
            ' and the columns below use the format N3.
            Price3D = Val(Len(Price3)) - 2
        End If
        cmd.Dispose()
        Rd.Close()
        CRP.Close()
        DGVINVOICEC.Columns("TotalDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICEC.Columns("DiscountDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICEC.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
    End Sub
    ''' <summary>
    ''' Mirrors horizontally the controls on each TabPage that is a direct child of a top-level form
    ''' control, and one level further inside Panels on those pages. For example, on an 800-wide
    ''' page a control at Left 10 with Width 100 moves to 800 - 110 = 690. Controls outside tab
    ''' pages keep their place.
    ''' </summary>
    Sub flipflop()
        For Each t As Control In Me.Controls
            Dim tt As Control = t
            tt = Nothing
            For Each tb As Control In t.Controls

                If TypeOf (tb) Is TabPage Then
                    For Each ct As Control In tb.Controls
                        Dim ctt As Control = ct
                        ctt.Location = New Point(Val(tb.Width - (ct.Left + ct.Width)), ct.Top)
                        ctt = Nothing
                        If TypeOf (ct) Is Panel Then
                            For Each ctl As Control In ct.Controls
                                Dim cttl As Control = ctl
                                ' Uses the panel's own width, so its children are mirrored within
                                ' the panel and not within the page.
                                cttl.Location = New Point(Val(ct.Width - (ctl.Left + ctl.Width)), ctl.Top)
                                cttl = Nothing
                            Next
                        End If

                    Next
                End If
            Next

        Next
    End Sub

    Private Sub FrmProductionExpenses_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only while Save is enabled; otherwise the form closes without asking.
        If BtnSave.Enabled = True Then
            ' The default button is No, so pressing Enter keeps the form open.
            Dim iResult As String = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If iResult = DialogResult.Yes Then
                Exit Sub
            Else
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub FrmProductionExpenses_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Loads this user's permission string for the branch; SetThisFormPermissions reads it
        ' later.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Call BTNENABLEDTRUE()
        ' LisNo must hold this branch's document codes before a document is picked from it.
        Clsmain.FILLCOMBOBOX6("DistributionExpenses", "InvoiceCode", "InvoiceCode", "BranchID", BranchID, Me.LisNo)
        ' DocNoR is non-empty when another form has called GetTypeAddj to ask for a particular
        ' document.
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            GetInvoiceShow()
        Else
            BTNLASTRECORD()
        End If
        ' Cleared so that a later opening of the form does not reopen the same document.
        DocNoR = ""
    End Sub
    Sub GetInvoiceShow()
        ' Any exception in these steps is swallowed and the form stays as it was.
        Try
            Me.TxtInvoiceNo.Text = Me.LisNo.SelectedValue
            LoadDispayInvoices()
            Call RecordCount()
            ' Must run after LoadDispayInvoices, because SetThisFormPermissions there can
            ' re-enable New, Edit and Delete; when FYear is true this disables the editing buttons
            ' again.
            Call ArchiveFiles()
        Catch ex As Exception
        End Try
    End Sub
    Sub ArchiveFiles()
        If FYear = True Then
            Me.BtnUndo.Enabled = False
            Me.BtnSave.Enabled = False
            Me.BtnNew.Enabled = False
            Me.BtnEdit.Enabled = False
            Me.BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        ' Permission numbers 535 to 538 control New, Edit, Delete and Print. Save and Undo are not
        ' set here.
        Me.BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 535)
        Me.BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 536)
        Me.BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 537)
        Me.BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 538)
    End Sub
    ''' <summary>
    ''' Stores the document number in the shared DocNoR for the Shown handler to open. Addj is not
    ''' read.
    ''' </summary>
    Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        DocNoR = DocNo
    End Function

    Private Sub LoadDispayInvoices()
        Try
            Dim Tst As String = ""
            Dim CRP As New SqlConnection
            CRP.ConnectionString = SqlConstring
            CRP.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = CRP
            Dim sh As Int16 = 0
            ' A code can have several rows, one per cost as FillGridEx "S" reads them; only the
            ' first row read fills the header fields.
            cmd.CommandText = ("Select * from DistributionExpenses where BranchID=@BranchID and InvoiceCode=@InvoiceCode")
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@InvoiceCode", TxtInvoiceNo.Text)
            Dim Rd = cmd.ExecuteReader
            If Rd.Read Then

                TxtInvoiceNo.Text = Rd("InvoiceCode").ToString
                DTInvoice.Text = Rd("DateGr").ToString
                TxtNote.Text = Rd("Note").ToString
                TxtTime.Text = Rd("TimeIN").ToString
                DTFrom.Text = Rd("FromDate").ToString
                DTTo.Text = Rd("ToDate").ToString
                ' The DisType text is converted to an integer index, so it must be a valid
                ' position in CmbTypeInvoice.
                CmbTypeInvoice.SelectedIndex() = Rd("DisType").ToString
            End If
            Rd.Close()
            CRP.Close()
            ' The grid is refilled even when no header row matched; the amounts then come back as
            ' 0.
            Call FillGridEx("S")
            Call RefreshAllData()
            Call SetThisFormPermissions()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Buttons are still set from the permissions after a failure.
            Call SetThisFormPermissions()

        End Try
    End Sub

    Private Sub FillGridOrder()
        Try

            ' Lists invoices with FrmValue 23 for the current branch and financial year, dated
            ' from DTFrom to DTTo inclusive.
            Ad = New SqlDataAdapter("Select InvoiceCode as InvoiceCodeR,InvoiceID as InvoiceIDR,DateGr as DateGrR,TotalInv as TotalInvR,BonusPercent as BonusPercentR,ProvInvNo as ProvInvNoR,DiscountInv as DiscountInvR,NetInv as NetInvR" & _
           " from AllInvoices where BranchID =@BranchID And FinancialID= @FinancialID And DateGr  BETWEEN @FromDate AND @ToDate" & _
           "  And FrmValue=23 ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            Ad.SelectCommand.Parameters.AddWithValue("@FromDate", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToDate", DTTo.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first keeps Fill from appending to the previous rows.
            TbR.Clear()
            Ad.Fill(TbR)
            DGVINVOICM.DataSource = TbR
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub


    Private Sub FillGridProd()
        Try
            Dim Contents = ""
            ' Picks the name column by language; the alias keeps the grid column ItemName the same
            ' in both languages.
            If currentLanguage = "ar-Sa" Then
                Contents = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                Contents = "ItemNameEng"
            End If
            ' Sorting by InvoiceID, then OfferItem and ProductItem keeps the lines of each invoice
            ' together.
            Ad = New SqlDataAdapter("Select ID,InvoiceCode,InvoiceID,ItemID, " & Contents & " as ItemName,UnitID,Unit,WarehouseID,Quantity,QuantityFull,Price ,TotalDetails,DiscountDetails,NetDetails,ProductItem,BonusPercent" & _
            " from ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @FromDate AND @ToDate  AND BranchID=@BranchID and FrmValue=23 order By  InvoiceID, OfferItem,ProductItem", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@FromDate", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToDate", DTTo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmd = New SqlCommandBuilder(Ad)
            TbC.Clear()
            Ad.Fill(TbC)
            DGVINVOICEC.DataSource = TbC
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' T "N" computes the amounts from the ledger for a new document; T "S" reads the saved amounts
    ''' of the document in TxtInvoiceNo.
    ''' </summary>
    Private Sub FillGridEx(ByVal T As String)
        Dim Contents As String = ""
        If currentLanguage = "ar-Sa" Then
            Contents = "CostName + ' | ' +  AccName"
        ElseIf currentLanguage = "en-Us" Then
            Contents = "CostNameEng + ' | ' +  AccNameEng"
        End If
        If T = "N" Then
            ' Each active cost centre (CostStats=1) gets the net Debit-Credit of its account in
            ' TrialBal for the financial year between the dates, or 0 with no entries. For
            ' example, debits of 500 and credits of 200 give 300.
            Ad = New SqlDataAdapter("Select CostNo,AccID," & Contents & " as CostName,CostPercent,isnull((Select Sum(Debit-Credit) from TrialBal where FinancialID=@FinancialID and TrialBal.AccID=View_CostProduction.AccID and TrialBal.DateGr between @FromDate and @ToDate),0) as  CostAmount,'' as Notes" & _
                                  " from View_CostProduction where CostStats=1", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            Ad.SelectCommand.Parameters.AddWithValue("@FromDate", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToDate", DTTo.Text)
        ElseIf T = "S" Then
            ' The amount and note come from the saved row for this cost, code and branch. With no
            ' row, the amount is 0 and the note is null.
            Ad = New SqlDataAdapter("Select CostNo,AccID," & Contents & " as CostName,CostPercent, " & _
                                    "isnull((Select CostAmount  from DistributionExpenses where DistributionExpenses.CostID=View_CostProduction.CostNo and DistributionExpenses.InvoiceCode=@InvoiceCode  and BranchID=@BranchID ),0) as CostAmount,(Select CostNotes from DistributionExpenses where DistributionExpenses.CostID=View_CostProduction.CostNo and DistributionExpenses.InvoiceCode=@InvoiceCode  and BranchID=@BranchID ) as Notes" & _
                                  " from View_CostProduction where CostStats=1", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtInvoiceNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        End If
        cmd = New SqlCommandBuilder(Ad)
        TbE.Clear()
        Ad.Fill(TbE)
        DGVINVOICEE.DataSource = TbE
        ' Totals are computed only after TbE is filled and bound to the grid.
        Call ADDTotalEx()
    End Sub

End Class

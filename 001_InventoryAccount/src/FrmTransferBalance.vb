' Copies closing figures from an earlier company database on the same server into the opening
' fields of the current one. The user picks three things: a source database, a branch or all
' branches, and one of three transfer kinds. BindDatabaseNames limits the source databases to
' names that share the current database's prefix and carry a lower number after the underscore.
' BTNSAVEANDUPDATERECORD validates the choices, runs LoadFileData, asks for confirmation and then
' calls the matching routine. Each routine reads from the chosen database on one connection and
' writes into the current database, given by Sqlconstring, inside a transaction on a second
' connection. Quantity and cost transfers finish by rebuilding stock through EditQtyStock, which
' uses GetSum to total invoice movements.
Imports System.Data.SqlClient
Imports Classes
Namespace Inventory_Account
Public Class FrmTransferBalance
  ''' <summary>
  ''' Supplies message texts looked up by key, combo filling, and the balance and quantity update
  ''' calls the transfers rely on.
  ''' </summary>
  Dim Clsmain As New ClsClasses
    Dim AccNo As String = ""
   Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Same path as F5 in ProcessCmdKey.
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Enter moves to the next control, F5 saves and Escape closes, each only while its button is
    ''' enabled. Every key then goes on to the base, so the main window's shortcuts work here too.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            Windows.Forms.SendKeys.Send("{TAB}")
        End If
        ' SAVE && UPDATE 
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            End If
        End If
        ' EXIT
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    ''' <summary>
    ''' Runs at most one transfer per click, chosen by ComboBox1: index 1 copies account balances
    ''' and then per-branch profit totals, 2 copies stock quantities, 3 copies unit cost prices;
    ''' index 0 never gets here because Validations rejects it. LoadFileData runs before any prompt
    ''' and nothing here catches its errors, so a source database that cannot be opened stops the
    ''' save before the user is asked anything.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            LoadFileData()
            Dim MSGR As String = ""
            If ComboBox1.SelectedIndex = 1 Then
                MSGR = MessageBox.Show(Clsmain.GetMsg("RotetAccount"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If MSGR = vbYes Then
                    ' TransferProfit runs after TransferDataBalance returns and posts through
                    ' Clsmain.UpdateBalance, outside the transaction used for the balances.
                    TransferDataBalance()
                    TransferProfit()
                End If
            End If
            If ComboBox1.SelectedIndex = 2 Then
                MSGR = MessageBox.Show(Clsmain.GetMsg("RotetQuntity"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If MSGR = vbYes Then
                    TransferDataQuntity()
                End If
            End If
            If ComboBox1.SelectedIndex = 3 Then
                MSGR = MessageBox.Show(Clsmain.GetMsg("RotetPriceCost"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If MSGR = vbYes Then
                    TransferDataPrice()
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Both checks always run, so with neither a database nor a transfer kind chosen, the database
    ''' message shows and focus ends on ComboBox1. Index 0 of ComboBox1 is the unselected entry set
    ''' on load; it fails without any message.
    ''' </summary>
    Public Function Validations() As Boolean
        Validations = True
        If ListBoxNameDataBase.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectFile"), Clsmain.GetMsg("HeaderRepN"))
            ListBoxNameDataBase.Focus()
            Validations = False
        End If
        If ComboBox1.SelectedIndex = 0 Then
            ComboBox1.Focus()
            Validations = False
        End If
    End Function
    Private Sub FrmTransferBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AccNo = Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", 27)
        ' Fills ListBoxNameDataBase with the candidate source databases.
        BindDatabaseNames(False, ListBoxNameDataBase)
        Dim SQLstring As String = ""
        Dim TbBra As New DataSet
        ' Only branches with BWType 0 are offered, and the current BranchID is preselected. An
        ' entry whose value is "0" makes every transfer drop its branch filter and cover all
        ' branches.
        SQLstring = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, TbBra, SQLstring, "1")
        CmbBranchName.SelectedValue = CInt(BranchID)
        ' Index 0 is the placeholder that Validations rejects, so a transfer kind must be chosen
        ' before saving.
        ComboBox1.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Builds the connection to the selected source database in the form's usual way: AppTyp 0 uses
    ''' Windows authentication, 1 the remote user and password, and any other value leaves the
    ''' connection string empty. It then fills FinancialYear into Tb1; a failed fill is not caught
    ''' here.
    ''' </summary>
    Public Function LoadFileData()
        Dim SQLstring As String = ""
        If AppTyp = 0 Then
            SQLstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";Integrated Security=True;"
        ElseIf AppTyp = 1 Then
            SQLstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";"
        End If
        Ad1 = New SqlDataAdapter("Select * from FinancialYear", SQLstring)
        cmd1 = New SqlCommandBuilder(Ad1)
        Tb1.Clear()
        Ad1.Fill(Tb1, "File")
    End Function
    ''' <summary>
    ''' Ad is reassigned by TransferProfit and by each of the three transfer routines, while Tb and
    ''' cmd are used only by TransferProfit; Tb1, Ad1 and cmd1 belong to LoadFileData. EditQtyStock
    ''' declares its own Tb and Ad1, which hide these fields.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim Tb1 As New DataSet
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder
    ''' <summary>
    ''' Lists user databases on the same server (database_id above 4, which leaves out the system
    ''' databases) other than the current DBName. A name qualifies only when its part before the
    ''' first underscore matches DBName's and the number after it is lower: with a current database
    ''' Shop_5, Shop_3 is added while Shop_7 and Other_2 are not.
    ''' </summary>
    Private Sub BindDatabaseNames(ByVal SqlAuth As Boolean, ByVal cmbDataBase1 As Object)
        ListBoxNameDataBase.Items.Clear()
        ListBoxNameDataBase.Items.Remove(ListBoxNameDataBase.DisplayMember)
        Try
            ' Connect 
            Dim con As New SqlClient.SqlConnection
            Dim SQLstring As String = ""
            If AppTyp = 0 Then
                ' No database is named in the connection string; sys.databases is a server-wide
                ' view, so any starting database serves for the listing.
                con = New SqlClient.SqlConnection("Server=" & DbPath & ";DataBase=;Integrated Security=True;")
            ElseIf AppTyp = 1 Then
                con = New SqlClient.SqlConnection("Server=" & DbPath & ";DataBase=;User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";")
            End If
            Dim strQuery As String = "SELECT * FROM sys.databases d WHERE d.database_id > 4 and name<>@DBName order by name"
            Dim da As SqlDataAdapter = New SqlDataAdapter(strQuery, con)
            da.SelectCommand.Parameters.AddWithValue("@DBName", DBName)
            Dim ds As DataSet = New DataSet
            Dim DBNM = ""
            ds.Clear()
            da.Fill(ds, "T")
            Dim MyArray As Array
            Dim MyArray1 As Array
            For c As Integer = 0 To ds.Tables("T").Rows.Count - 1
                ' When the prefixes match but either name has no underscore, reading the second
                ' part throws; this empty Catch skips that name. The outer Catch leaves the list
                ' empty if the server cannot be reached.
                Try
                    DBNM = ds.Tables("T").Rows(c).Item("name")
                    Dim DBN = DBNM
                    MyArray = DBN.Split("_")
                    Dim DBNM1 = DBName
                    MyArray1 = DBNM1.Split("_")
                    If MyArray1(0) = MyArray(0) Then
                        ' Val reads leading digits, so a second part such as 3a counts as 3 and a
                        ' non-numeric one as 0.
                        If Val(MyArray1(1)) > Val(MyArray(1)) Then
                            cmbDataBase1.Items.Add(ds.Tables("T").Rows(c).Item("name"))
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next
            da.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' For each branch, sums credit minus debit over the Start and Balance columns of the source
    ''' database's level-1 accounts whose MainFinalAccount is not 2. Each branch total is posted to
    ''' the account from GetEnter4 through Clsmain.UpdateBalance. A returned account of "0" means
    ''' nothing is posted.
    ''' </summary>
    Public Sub TransferProfit()
        Dim AccNo As String = Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", 27)
        Dim ProffidID = AccNo
        If AccNo = "0" Then
            Exit Sub
        End If
        Dim BrNo As String = ""
        Dim SQLstring As String = ""
        ' Branch code 0 is always excluded by the query; the selected branch only narrows it
        ' further and is passed as a parameter rather than built into the text.
        If CmbBranchName.SelectedValue <> "0" Then BrNo = " and BWCode =@BWCode"
        If AppTyp = 0 Then
            SQLstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";Integrated Security=True;"
        ElseIf AppTyp = 1 Then
            SQLstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";"
        End If
        Ad = New SqlDataAdapter("Select BWCode,BWBrWaName,(Select Sum(isnull(StartCredit,0)-isnull(StartDebit,0)+isnull(BalanceCredit,0)-isnull(BalanceDebit,0)) as Bala FROM AccountBalance where BranchID=BranchsAndWarehouse.BWCode and AccID in (Select AccID from TreeAccount where MainFinalAccount<>" & 2 & " and LevelAccount=" & 1 & ")) as Bala from BranchsAndWarehouse where BWCode <>0 and BWType=0 " & BrNo & " Order By BwCodeID", SQLstring)
        If BrNo <> "" Then Ad.SelectCommand.Parameters.AddWithValue("@BWCode", CmbBranchName.SelectedValue)
        cmd = New SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb, "BranchsAndWarehouse")
        For i As Integer = 0 To Tb.Tables("BranchsAndWarehouse").Rows.Count - 1
            ' Bala is credit minus debit, so a credit surplus goes in UpdateBalance's second
            ' amount and a debit surplus, made positive, in its first: 200 gives (0, 200) and -80
            ' gives (80, 0).
            If Val(Tb.Tables("BranchsAndWarehouse").Rows(i).Item("Bala")) >= 0 Then
                Clsmain.UpdateBalance(0, Val(Tb.Tables("BranchsAndWarehouse").Rows(i).Item("Bala")), ProffidID, Tb.Tables("BranchsAndWarehouse").Rows(i).Item("BWCode"))
            Else
                Clsmain.UpdateBalance(-1 * Val(Tb.Tables("BranchsAndWarehouse").Rows(i).Item("Bala")), 0, ProffidID, Tb.Tables("BranchsAndWarehouse").Rows(i).Item("BWCode"))
            End If
        Next

    End Sub
    ''' <summary>
    ''' Copies the closing balance of each MainFinalAccount 2 account from the source
    ''' ViewChartOfAccount into the current AccountBalance opening columns for the same account and
    ''' branch. Reads go through Cn1 on the chosen database and writes through Cn2 on Sqlconstring,
    ''' and only the writes are inside the transaction. An account with no AccountBalance row in the
    ''' current database is left out, because its UPDATE matches nothing.
    ''' </summary>
    Private Sub TransferDataBalance()
        Dim BRNO As String = ""
        If CmbBranchName.SelectedValue <> "0" Then BRNO = " and BranchID =@BranchID"
        Dim SQLstring As String = ""
        Dim SQLstring1 As String = ""
        Dim Cn1 As New SqlConnection
        Dim Cn2 As New SqlConnection
        ' This Try has no Catch: a failed Open or Fill propagates to the caller, and the Finally
        ' still closes the connections.
        Try
        Dim strsql As String = ""
        Dim DsIts As New DataSet
        If AppTyp = 0 Then
            SQLstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";Integrated Security=True;"
        ElseIf AppTyp = 1 Then
            SQLstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";"
        End If
        Cn1 = New SqlConnection(SQLstring)
        If Cn1.State = ConnectionState.Open Then
        Else
            Cn1.Open()
        End If
        Cn2 = New SqlConnection(Sqlconstring)
        If Cn2.State = ConnectionState.Open Then
        Else
            Cn2.Open()
        End If
        ' Balance is debit minus credit: StartDebit 100 and BalanceDebit 50 against StartCredit 20
        ' and BalanceCredit 200 give -70.
        SQLstring = "Select AccID,(StartDebit+BalanceDebit-StartCredit-BalanceCredit) AS Balance,BranchID from dbo.ViewChartOfAccount where  AccID <>'0' And MainFinalAccount=" & 2 & " " & BRNO & ""
        Ad = New SqlDataAdapter(SQLstring, Cn1)
        If BRNO <> "" Then Ad.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
        DsIts.Clear()
        Ad.Fill(DsIts, "Balance")
        Dim Tr As SqlTransaction = Cn2.BeginTransaction()
        ' Any error undoes the rows already written, shows the error and skips the finish
        ' message.
        Try
            For Each R As DataRow In DsIts.Tables("Balance").Rows
                SQLstring = "UPDATE AccountBalance  SET StartDebit =@StartDebit,StartCredit =@StartCredit   WHERE AccID=@AccID   And BranchID=@BranchID"
                Dim cmd999 As New SqlCommand(SQLstring, Cn2)
                ' Only one side is ever nonzero: -70 is written as StartDebit 0 and StartCredit
                ' 70, while 0 lands as StartDebit 0.
                If Val(R("Balance")) >= 0 Then
                    cmd999.Parameters.AddWithValue("@StartDebit", R("Balance"))
                    cmd999.Parameters.AddWithValue("@StartCredit", 0)
                Else
                    cmd999.Parameters.AddWithValue("@StartDebit", 0)
                    cmd999.Parameters.AddWithValue("@StartCredit", Math.Abs(R("Balance")))
                End If
                cmd999.Parameters.AddWithValue("@AccID", R("AccID"))
                cmd999.Parameters.AddWithValue("@BranchID", R("BranchID"))
                cmd999.Transaction = Tr
                cmd999.ExecuteNonQuery()
            Next
            Tr.Commit()
        Catch ex As Exception
            Tr.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End Try
        Finally
        ' Also reached from the Exit Sub in the inner Catch, so both connections are closed before
        ' returning.
        Cn1.Close()
        Cn2.Close()
        End Try
        MessageBox.Show(Clsmain.GetMsg("FinisedRotat"), Clsmain.GetMsg("HeaderRepN"))
    End Sub
    ''' <summary>
    ''' Sets QuantityIn in the current database's Quantity rows to the source rows' QuantityAv,
    ''' matched on item, warehouse, batch and branch, inside one transaction. A row that exists on
    ''' only one side is not touched. After a commit, EditQtyStock recomputes stock from the new
    ''' QuantityIn, and the finish message shows only if that succeeds.
    ''' </summary>
    Private Sub TransferDataQuntity()
        Dim BRNO As String = ""
        If CmbBranchName.SelectedValue <> "0" Then BRNO = " and BranchID =@BranchID"
        Dim SQLstring As String = ""
        Dim SQLstring1 As String = ""
        Dim Cn1 As New SqlConnection
        Dim Cn2 As New SqlConnection
        Try
        Dim strsql As String = ""
        Dim DsIts As New DataSet
        If AppTyp = 0 Then
            SQLstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";Integrated Security=True;"
        ElseIf AppTyp = 1 Then
            SQLstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";"
        End If
        Cn1 = New SqlConnection(SQLstring)
        If Cn1.State = ConnectionState.Open Then
        Else
            Cn1.Open()
        End If
        Cn2 = New SqlConnection(Sqlconstring)
        If Cn2.State = ConnectionState.Open Then
        Else
            Cn2.Open()
        End If
        SQLstring = "Select * from Quantity where ItemID<>''" & BRNO & ""
        Ad = New SqlDataAdapter(SQLstring, Cn1)
        If BRNO <> "" Then Ad.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
        DsIts.Clear()
        Ad.Fill(DsIts, "Quantity")
        ' A failure rolls back every row written so far and returns before EditQtyStock runs, so
        ' stock is never recomputed from a partial transfer.
        Dim Tr As SqlTransaction = Cn2.BeginTransaction()
        Try
            For Each R As DataRow In DsIts.Tables("Quantity").Rows
                SQLstring = "UPDATE Quantity  SET QuantityIn =@QuantityIn  WHERE ItemID=@ItemID and WareHouseID=@WareHouseID and BatchNo=@BatchNo and BranchID=@BranchID"
                Dim cmd9 As New SqlCommand(SQLstring, Cn2)
                cmd9.Parameters.AddWithValue("@QuantityIn", R("QuantityAv"))
                cmd9.Parameters.AddWithValue("@ItemID", R("ItemID"))
                cmd9.Parameters.AddWithValue("@WareHouseID", R("WareHouseID"))
                cmd9.Parameters.AddWithValue("@BatchNo", R("BatchNo"))
                cmd9.Parameters.AddWithValue("@BranchID", R("BranchID"))
                cmd9.Transaction = Tr
                cmd9.ExecuteNonQuery()
            Next
            Tr.Commit()
        Catch ex As Exception
            Tr.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End Try
        Finally
        Cn1.Close()
        Cn2.Close()
        End Try
        ' False means EditQtyStock has already shown its own error, so the finish message is
        ' skipped.
        If Not CBool(EditQtyStock()) Then Exit Sub
        MessageBox.Show(Clsmain.GetMsg("FinisedRotatQty"), Clsmain.GetMsg("HeaderRepN"))
    End Sub
    ''' <summary>
    ''' Same pattern for cost: each current UnitsItems row matching item, unit and branch gets the
    ''' source's UnitPriceAverage as UnitPriceCostOpen. EditQtyStock then runs as after a quantity
    ''' transfer, and its failure suppresses the finish message.
    ''' </summary>
    Private Sub TransferDataPrice()
        Dim BRNO As String = ""
        If CmbBranchName.SelectedValue <> "0" Then BRNO = " and BranchID =@BranchID"
        Dim SQLstring As String = ""
        Dim SQLstring1 As String = ""
        Dim Cn1 As New SqlConnection
        Dim Cn2 As New SqlConnection
        Try
        Dim strsql As String = ""
        Dim DsIts As New DataSet
        If AppTyp = 0 Then
            SQLstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";Integrated Security=True;"
        ElseIf AppTyp = 1 Then
            SQLstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";"
        End If
        Cn1 = New SqlConnection(SQLstring)
        If Cn1.State = ConnectionState.Open Then
        Else
            Cn1.Open()
        End If
        Cn2 = New SqlConnection(Sqlconstring)
        If Cn2.State = ConnectionState.Open Then
        Else
            Cn2.Open()
        End If
        SQLstring = "Select * from UnitsItems where ID<>''" & BRNO & ""
        Ad = New SqlDataAdapter(SQLstring, Cn1)
        If BRNO <> "" Then Ad.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
        DsIts.Clear()
        Ad.Fill(DsIts, "UnitsItems")
        Dim Tr As SqlTransaction = Cn2.BeginTransaction()
        Try
            For Each R As DataRow In DsIts.Tables("UnitsItems").Rows
                SQLstring = "UPDATE UnitsItems  SET UnitPriceCostOpen =@UnitPriceCostOpen  WHERE ItemID=@ItemID and UnitID=@UnitID  And BranchID=@BranchID"
                Dim cmd9 As New SqlCommand(SQLstring, Cn2)
                cmd9.Parameters.AddWithValue("@UnitPriceCostOpen", R("UnitPriceAverage"))
                cmd9.Parameters.AddWithValue("@ItemID", R("ItemID"))
                cmd9.Parameters.AddWithValue("@UnitID", R("UnitID"))
                cmd9.Parameters.AddWithValue("@BranchID", R("BranchID"))
                cmd9.Transaction = Tr
                cmd9.ExecuteNonQuery()
            Next
            Tr.Commit()
        Catch ex As Exception
            Tr.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End Try
        Finally
        Cn1.Close()
        Cn2.Close()
        End Try
        If Not CBool(EditQtyStock()) Then Exit Sub
        MessageBox.Show(Clsmain.GetMsg("FinisedRotatPriceCost"), Clsmain.GetMsg("HeaderRepN"))
    End Sub
    ''' <summary>
    ''' Returns SQL text, not a number: a correlated subquery meant to sit inside a query over
    ''' Quantity, totalling invoice lines for the outer row's item, warehouse, batch and branch. "I"
    ''' sums inward movements and "O" outward ones; any other code leaves the result unset.
    ''' </summary>
    Public Function GetSum(ByVal NoR As String)
        If NoR = "I" Then
            ' Lines count (Quantity+QuantityBouns)*QuantityFull for the listed FrmValue codes.
            ' Codes 25, 26 and 28 are split between the two sides by ProductItem, and 30 counts
            ' only for offer lines. FrmValue 7 adds its net QuantityBouns-Quantity only where that
            ' is zero or more: QuantityBouns 10 with Quantity 4 adds 6 here.
            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID  and  FrmValue in (1,3,6,10,12,24,25,26,28,30) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(QuantityBouns-Quantity),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID  and  FrmValue =7))"
        End If
        If NoR = "O" Then
            ' Mirror of the inward side: 25 counts here when ProductItem is nonzero, 26 and 28
            ' when it is zero or null, 23 when nonzero, and 31 only for offer lines. For FrmValue
            ' 7 a negative net is added as a positive amount, so Quantity 10 with QuantityBouns 4
            ' adds 6, and each code-7 line lands on at most one side.
            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID and   FrmValue in (2,4,5,9,13,23,25,26,28,31) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(Quantity-QuantityBouns),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)<0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID  and  FrmValue =7))"
        End If
    End Function
    ''' <summary>
    ''' Takes each Quantity row of items whose TypeItems is not 1 or 6 and computes Diff as
    ''' QuantityIn plus GetSum("I") minus GetSum("O"), each rounded to three places. A row whose
    ''' stored QuantityAv differs is passed to Clsmain.UpdateBalanceQty with Diff: QuantityIn 100,
    ''' inward 30 and outward 45 give 85, so a stored 80 leads to a call with 85. Returns True on
    ''' completion, or shows the error and returns False.
    ''' </summary>
    Public Function EditQtyStock()
        Try
            Dim BrNo As String = ""
            If CmbBranchName.SelectedValue <> "0" Then BrNo = " and BranchID =@BranchID"
            Dim Tb As New DataSet
            Tb.Clear()
            ' Reads from Sqlconstring, the current database rather than the chosen source, so it
            ' sees the QuantityIn values the transfer just committed.
            Dim Ad1 = New SqlDataAdapter("Select BranchID,WareHouseID,ItemID ,BatchNo,isnull(Round(QuantityAv,3),0) As QtyAv,isnull(Round(QuantityIn,3),0)+isnull(Round( " & GetSum("I") & ",3),0)-isnull(Round( " & GetSum("O") & ",3),0)  as Diff from Quantity Where ItemID in (Select ItemID from Items where TypeItems not in (1,6)) " & BrNo, Sqlconstring)
            If BrNo <> "" Then Ad1.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            Dim cmd1 = New SqlCommandBuilder(Ad1)
            Tb.Clear()
            Ad1.Fill(Tb, "OP")
            For i As Integer = 0 To Tb.Tables("OP").Rows.Count - 1
                ' Both values are already rounded to three places, so rows that agree to that
                ' precision are skipped.
                If Val(Tb.Tables("OP").Rows(i)("QtyAv").ToString) <> Val(Tb.Tables("OP").Rows(i)("Diff").ToString) Then
                    Clsmain.UpdateBalanceQty(Val(Tb.Tables("OP").Rows(i)("Diff").ToString), Tb.Tables("OP").Rows(i)("WareHouseID").ToString, Tb.Tables("OP").Rows(i)("ItemID").ToString, Tb.Tables("OP").Rows(i)("BatchNo").ToString, Tb.Tables("OP").Rows(i)("BranchID").ToString)
                End If
            Next
            EditQtyStock = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            EditQtyStock = False
        End Try
    End Function
End Class
End Namespace

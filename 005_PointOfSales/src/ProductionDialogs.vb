Imports Classes

''' <summary>
''' The customers' bookings (FrmValue 30) of every branch in the current year. A double click
''' or Enter picks one: BrJOBID is its branch and InJOBID its number, both "0" when none is.
''' </summary>
Public Class FrmReportOfBookingCustomerBranchs
    Inherits Form
    ''' <summary>
    ''' Both values stay "0" when the window is closed without a choice.
    ''' </summary>
    Public BrJOBID As String = "0"
    Public InJOBID As String = "0"
    Private WithEvents Grid As DataGridView

    Public Sub New()
        Name = "FrmReportOfBookingCustomerBranchs" : Text = "حجوزات العملاء في الفروع - Customer Bookings by Branch"
        Grid = ClsListWindows.NewListGrid(Me)
        ' KeyPreview lets the form's KeyDown see Escape and Enter before the grid handles them.
        KeyPreview = True
    End Sub

    Private Sub FrmReportOfBookingCustomerBranchs_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim Eng As String = If(currentLanguage = "en-Us", "Eng", "")
        ' The query filters only on the year, so bookings of every branch appear. A booking with
        ' PrCuID 0 shows its typed CustomerName, and any other shows the linked customer's name.
        ' The left joins keep bookings that have no matching branch or customer row.
        ClsListWindows.FillList(Grid, {"Branch|الفرع|Branch", "InvoiceID|رقم الحجز|Booking No.", "DateGr|التاريخ|Date", "Customer|العميل|Customer", "NetInv|الصافي|Net"},
                   "SELECT AllInvoices.BranchID,BranchsAndWarehouse.BWBrWaName" & Eng & " AS Branch,AllInvoices.InvoiceID,AllInvoices.DateGr," &
                   "Case When AllInvoices.PrCuID=0 Then AllInvoices.CustomerName Else ProviderCustomers.PCName" & Eng & " End AS Customer,AllInvoices.NetInv FROM AllInvoices" &
                   " LEFT JOIN BranchsAndWarehouse ON BranchsAndWarehouse.BWCode=AllInvoices.BranchID LEFT JOIN ProviderCustomers ON ProviderCustomers.ProviderCustomerID=AllInvoices.PrCuID" &
                   " WHERE AllInvoices.FrmValue=30 AND AllInvoices.FinancialID=@V0 ORDER BY AllInvoices.BranchID,AllInvoices.InvoiceID", FinancialID)
    End Sub

    Private Sub Grid_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        ' A RowIndex of -1 is the header row, so double-clicking the header chooses nothing.
        If e.RowIndex >= 0 Then Choose()
    End Sub

    Private Sub FrmReportOfBookingCustomerBranchs_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.Enter AndAlso Grid.CurrentRow IsNot Nothing Then Choose()
    End Sub

    Private Sub Choose()
        If Grid.CurrentRow Is Nothing Then Exit Sub
        ' The branch and number are read from the grid's BranchID and InvoiceID columns of the
        ' current row.
        BrJOBID = Grid.CurrentRow.Cells("BranchID").Value.ToString
        InJOBID = Grid.CurrentRow.Cells("InvoiceID").Value.ToString
        Close()
    End Sub
End Class

''' <summary>
''' The activity log of one document: every add, edit and delete that window type FrmTypeID
''' recorded for document FrmInINo in this branch, with who did it and when.
''' </summary>
Public Class FrmReportOfAllTransUser
    Inherits Form
    ''' <summary>
    ''' The caller sets FrmTypeID and FrmInINo before showing the window, because the load query
    ''' reads them.
    ''' </summary>
    Public FrmTypeID As Integer
    Public FrmInINo As String = ""
    Private ReadOnly Grid As DataGridView

    Public Sub New()
        Name = "FrmReportOfAllTransUser" : Text = "سجل عمليات المستخدمين - User Activity Log"
        Grid = ClsListWindows.NewListGrid(Me)
        Size = New Size(900, 420)
    End Sub

    Private Sub FrmReportOfAllTransUser_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The values bind in order to @V0, @V1 and @V2. The left join keeps entries whose user no
        ' longer exists, shown with an empty name, and rows come oldest first by date and then by
        ' time.
        ClsListWindows.FillList(Grid, {"TransferDesc|العملية|Operation", "UserName|المستخدم|User", "PCName|الجهاز|Computer", "TransferDate|التاريخ|Date", "TransferTime|الوقت|Time",
                          "AmountBefore|المبلغ قبل|Amount Before", "AmountAfter|المبلغ بعد|Amount After", "RecordsBefore|السطور قبل|Lines Before", "RecordsAfter|السطور بعد|Lines After",
                          "DateBefore|التاريخ قبل|Date Before", "DateAfter|التاريخ بعد|Date After"},
                   "SELECT AllTransfer.*,UsersData.UserName FROM AllTransfer LEFT JOIN UsersData ON UsersData.UserID=AllTransfer.UserID" &
                   " WHERE AllTransfer.FrmValue=@V0 AND AllTransfer.DocNo=@V1 AND AllTransfer.BranchID=@V2 ORDER BY AllTransfer.TransferDate,AllTransfer.TransferTime", FrmTypeID, FrmInINo, BranchID)
    End Sub
End Class

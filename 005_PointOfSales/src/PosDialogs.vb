Imports System.Data.SqlClient
Imports Classes

''' <summary>
''' A supervisor's leave for the cashier: the user name and password of a user of this branch
''' whose permissions hold PerNo. Authorized is True once such a user has signed.
''' </summary>
Public Class FrmPosSupervisor
    Inherits Form
    ''' <summary>
    ''' PerNo is set by each subclass's constructor and is the permission number that the signing
    ''' user must hold.
    ''' </summary>
    Protected PerNo As Integer
    ''' <summary>
    ''' The subclasses read Authorized and SupervisorID when the window closes, after BtnOk_Click
    ''' has set them.
    ''' </summary>
    Protected Authorized As Boolean = False
    Protected SupervisorID As String = ""
    ''' <summary>
    ''' The panel stacks controls top to bottom. Subclasses add BtnOk after their own fields, so the
    ''' button ends up under them.
    ''' </summary>
    Protected ReadOnly Panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(12)}
    Friend WithEvents TxtUserName As New TextBox With {.Name = "TxtUserName", .Width = 220}
    Friend WithEvents TxtPassword As New TextBox With {.Name = "TxtPassword", .Width = 220, .UseSystemPasswordChar = True}
    Friend WithEvents BtnOk As New Button With {.Name = "BtnOk", .Width = 220, .Height = 32}

    Protected Function Caption(ByVal Ar As String, ByVal En As String) As String
        ' Only the exact culture "en-Us" gets English; any other value gets the Arabic text.
        Return If(currentLanguage = "en-Us", En, Ar)
    End Function

    ''' <summary>
    ''' Build lays out the two sign-in boxes but not BtnOk, which each subclass adds once its extra
    ''' fields are in place.
    ''' </summary>
    Protected Sub Build(ByVal Title As String)
        Text = Title : StartPosition = FormStartPosition.CenterScreen : Size = New Size(280, 260)
        FormBorderStyle = FormBorderStyle.FixedDialog : MinimizeBox = False : MaximizeBox = False
        If currentLanguage <> "en-Us" Then RightToLeft = RightToLeft.Yes
        Panel.Controls.Add(New Label With {.Text = Caption("اسم المستخدم", "User name"), .AutoSize = True})
        Panel.Controls.Add(TxtUserName)
        Panel.Controls.Add(New Label With {.Text = Caption("كلمة المرور", "Password"), .AutoSize = True})
        Panel.Controls.Add(TxtPassword)
        Controls.Add(Panel)
        BtnOk.Text = Caption("موافق", "OK")
        ' Setting AcceptButton lets Enter in either box act as a click on OK.
        AcceptButton = BtnOk
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        Dim Cls As New ClsClasses
        ' The user is looked up by name among rows whose NoActive is False. The check below treats
        ' an empty UserID as no such user.
        Dim UserID As String = CStr(Cls.GetEnter6("UsersData", "UserID", "UserName", TxtUserName.Text, "NoActive", "'False'"))
        Dim Pass As String = CStr(Cls.GetEnter4("UsersData", "UserPassword", "UserID", Val(UserID)))
        ' AndAlso stops at the first failed condition. An empty password is never decrypted, and
        ' the permission string is read only after the password matches. That string is the user's
        ' in this branch, so a supervisor from another branch fails.
        If UserID <> "" AndAlso Pass <> "" AndAlso Encr_Descr_Class.Decrypt(Pass) = TxtPassword.Text AndAlso
           New ClsPermissions().HasPermission(CStr(Cls.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserID, "BranchID", BranchID)), PerNo) Then
            ' Close raises the closing events in which the subclasses read Authorized and
            ' SupervisorID.
            Authorized = True : SupervisorID = UserID
            Close()
        Else
            ' Every failure shows the same message and leaves the window open for another try.
            MessageBox.Show(Cls.GetMsg("PassWordErrorN"), Cls.GetMsg("HeaderRepN"))
        End If
    End Sub
End Class

''' <summary>
''' Deleting a line of a cashier's invoice without the permission to: a supervisor who holds it
''' (346) signs, and DeleteDone is set to "1".
''' </summary>
Public Class FrmDeleteItemCashier
    Inherits FrmPosSupervisor
    Public Sub New()
        Name = "FrmDeleteItemCashier" : PerNo = 346
        Build(Caption("حذف صنف - موافقة المشرف", "Delete Item - Supervisor"))
        Panel.Controls.Add(BtnOk)
    End Sub
    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        ' DeleteDone is set on every close, including one by the window's close box, so it is "1"
        ' only after a successful signature and "" otherwise.
        DeleteDone = If(Authorized, "1", "")
        MyBase.OnFormClosed(e)
    End Sub
End Class

''' <summary>
''' The invoice discount of a cashier who may not type it: a supervisor who may (413) signs and
''' gives the percentage, within his own limit (UsersData.DiscountCash). DisPer is "0" otherwise.
''' TypeIn tells the kind of invoice (0 the cashier's sale).
''' </summary>
Public Class FrmDiscountCashier
    Inherits FrmPosSupervisor
    Public TypeIn As Integer = 0
    Public DisPer As String = "0"
    Friend WithEvents TxtDisPer As New TextBox With {.Name = "TxtDisPer", .Width = 220, .Text = "0"}
    Public Sub New()
        Name = "FrmDiscountCashier" : PerNo = 413
        Build(Caption("خصم - موافقة المشرف", "Discount - Supervisor"))
        ' The window grows by 50 to make room for the discount label and box added below.
        Height += 50
        Panel.Controls.Add(New Label With {.Text = Caption("نسبة الخصم %", "Discount %"), .AutoSize = True})
        Panel.Controls.Add(TxtDisPer)
        Panel.Controls.Add(BtnOk)
    End Sub
    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        ' When nobody signed, DisPer keeps its value, "0" for a new window.
        If Authorized Then
            ' The limit is the signing supervisor's DiscountCash, not the cashier's. With a limit
            ' of 10, typing 15 is refused, while 7.5 passes and gives DisPer "7.5".
            Dim Limit As Double = Val(New ClsClasses().DiscountUser(SupervisorID, "DiscountCash", 0))
            If Val(TxtDisPer.Text) > Limit Then
                MessageBox.Show(GetMsg("DiscountNoN") & " = % " & Limit, GetMsg("HeaderRepN"))
                ' Resetting Authorized and cancelling the close means the supervisor must sign
                ' again after correcting the percentage.
                Authorized = False : e.Cancel = True
                Exit Sub
            End If
            ' Val keeps only the leading number, so "12abc" becomes "12" and an empty box becomes
            ' "0".
            DisPer = Val(TxtDisPer.Text).ToString
        End If
        MyBase.OnFormClosing(e)
    End Sub
End Class

''' <summary>
''' A note on an invoice line: the text in TxtNotes, handed back in ItemsNotes on OK.
''' </summary>
Public Class FrmNotesItem
    Inherits Form
    Friend WithEvents TxtNotes As New TextBox With {.Name = "TxtNotes", .Multiline = True, .Dock = DockStyle.Fill}
    Friend WithEvents BtnOk As New Button With {.Name = "BtnOk", .Dock = DockStyle.Bottom, .Height = 32}
    Public Sub New()
        Name = "FrmNotesItem" : Text = If(currentLanguage = "en-Us", "Item Notes", "ملاحظات الصنف")
        StartPosition = FormStartPosition.CenterScreen : Size = New Size(360, 220)
        BtnOk.Text = If(currentLanguage = "en-Us", "OK", "موافق")
        Controls.Add(TxtNotes) : Controls.Add(BtnOk)
    End Sub
    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        ' ItemsNotes changes only through OK. Closing the window any other way leaves the previous
        ' note in place.
        ItemsNotes = TxtNotes.Text.Trim
        Close()
    End Sub
End Class

''' <summary>
''' The loyalty customer of invoice InvoiceNo: a card number or a mobile number finds the card
''' (CustomersPoints); a new number with a name opens a card. The choice comes back in NewCardNo,
''' NewCusName, NewMobieCu and NewAddreCu. With TSave True (a closed order) nothing is opened.
''' </summary>
Public Class FrmDetailCustomer
    Inherits Form
    Public InvoiceNo As String = ""
    Public TSave As Boolean = False
    Friend WithEvents TxtCardNo As New TextBox With {.Name = "TxtCardNo", .Width = 260}
    Friend WithEvents TxtCusName As New TextBox With {.Name = "TxtCusName", .Width = 260}
    Friend WithEvents TxtMobile As New TextBox With {.Name = "TxtMobile", .Width = 260}
    Friend WithEvents TxtAddress As New TextBox With {.Name = "TxtAddress", .Width = 260}
    Friend WithEvents BtnOk As New Button With {.Name = "BtnOk", .Width = 260, .Height = 32}

    Public Sub New()
        Dim En As Boolean = currentLanguage = "en-Us"
        Name = "FrmDetailCustomer" : Text = If(En, "Loyalty Customer", "بيانات العميل")
        StartPosition = FormStartPosition.CenterScreen : Size = New Size(310, 340)
        If Not En Then RightToLeft = RightToLeft.Yes
        Dim P As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(12)}
        Dim Boxes() As TextBox = {TxtCardNo, TxtCusName, TxtMobile, TxtAddress}
        Dim Labels() As String = If(En, {"Card No.", "Name", "Mobile", "Address"}, {"رقم البطاقة", "الاسم", "الجوال", "العنوان"})
        For I As Integer = 0 To 3
            P.Controls.Add(New Label With {.Text = Labels(I), .AutoSize = True}) : P.Controls.Add(Boxes(I))
        Next
        BtnOk.Text = If(En, "OK", "موافق")
        P.Controls.Add(BtnOk) : Controls.Add(P)
        AcceptButton = BtnOk
    End Sub

    Private Sub FrmDetailCustomer_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The boxes start from the shared values, so reopening the window shows the last choice.
        TxtCardNo.Text = NewCardNo : TxtCusName.Text = NewCusName : TxtMobile.Text = NewMobieCu : TxtAddress.Text = NewAddreCu
        ' With TSave, name, mobile and address are locked, but the card number stays editable, so
        ' a card can still be looked up.
        TxtCusName.ReadOnly = TSave : TxtMobile.ReadOnly = TSave : TxtAddress.ReadOnly = TSave
    End Sub

    ''' <summary>Fills the boxes from the card whose number or mobile is in Box.</summary>
    Private Sub FindCard(ByVal sender As Object, ByVal e As EventArgs) Handles TxtCardNo.Leave, TxtMobile.Leave
        Dim Box As TextBox = sender
        If Box.Text.Trim = "" Then Exit Sub
        ' The box that lost focus picks the column to search, and its trimmed text is sent as a
        ' parameter. The first matching row fills all four boxes; with no match the typed text
        ' stays.
        Using Cn As New SqlConnection(SqlConstring), Cmd As New SqlCommand("Select * from CustomersPoints where " & If(Box Is TxtCardNo, "PoCustomerCardNo", "PoCustomerMobile") & "=@V", Cn)
            Cmd.Parameters.AddWithValue("@V", Box.Text.Trim)
            Cn.Open()
            Using Rd As SqlDataReader = Cmd.ExecuteReader
                If Rd.Read Then
                    TxtCardNo.Text = Rd("PoCustomerCardNo").ToString : TxtCusName.Text = Rd("PoCustomerName").ToString
                    TxtMobile.Text = Rd("PoCustomerMobile").ToString : TxtAddress.Text = Rd("PoCustomerAddress").ToString
                End If
            End Using
        End Using
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        ' With no card number, the mobile number becomes the card number. For example, an empty
        ' card and mobile "0551234567" open card "0551234567".
        If TxtCardNo.Text.Trim = "" AndAlso TxtMobile.Text.Trim <> "" Then TxtCardNo.Text = TxtMobile.Text.Trim
        If TxtCardNo.Text.Trim <> "" AndAlso Not TSave Then
            ' The insert happens only when the card number is new. An existing card keeps its
            ' stored name, type and balances, and a new one starts with type 0 and zero balances.
            Using Cn As New SqlConnection(SqlConstring), Cmd As New SqlCommand("Insert Into CustomersPoints (PoCustomerCardNo,PoCustomerType,PoCustomerName,PoCustomerMobile,PoCustomerAddress,PoOpenBalance,PoMoveBalance) Select @CardNo,0,@Name,@Mobile,@Address,0,0 where not exists (Select 1 from CustomersPoints where PoCustomerCardNo=@CardNo)", Cn)
                Cmd.Parameters.AddWithValue("@CardNo", TxtCardNo.Text.Trim) : Cmd.Parameters.AddWithValue("@Name", TxtCusName.Text)
                Cmd.Parameters.AddWithValue("@Mobile", TxtMobile.Text.Trim) : Cmd.Parameters.AddWithValue("@Address", TxtAddress.Text)
                Cn.Open() : Cmd.ExecuteNonQuery()
            End Using
        End If
        ' The shared values are set on every OK, even with an empty card, and the calling window
        ' reads them after this one closes.
        NewCardNo = TxtCardNo.Text.Trim : NewCusName = TxtCusName.Text : NewMobieCu = TxtMobile.Text.Trim : NewAddreCu = TxtAddress.Text
        Close()
    End Sub
End Class

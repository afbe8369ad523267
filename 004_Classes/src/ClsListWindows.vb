Imports System.Data.SqlClient
Imports Classes.ModClasses

''' <summary>
''' The read-only list that the search and report windows of the parts show: a grid filled from
''' SQL with the columns they name, right to left in Arabic; with a search box, the window is a
''' dialog that Escape closes.
''' </summary>
Public Class ClsListWindows
    Public Shared Function NewListGrid(ByVal Frm As Form, Optional ByVal Search As TextBox = Nothing) As DataGridView
        Dim Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .MultiSelect = False, .RowHeadersVisible = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .BackgroundColor = Color.WhiteSmoke,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Frm.Controls.Add(Grid)
        Frm.Font = New Font("Tahoma", 9.0!)
        Frm.Size = New Size(640, 420)
        Frm.StartPosition = FormStartPosition.CenterParent
        Frm.RightToLeft = If(currentLanguage = "en-Us", RightToLeft.No, RightToLeft.Yes)
        If Search IsNot Nothing Then
            Search.Dock = DockStyle.Top
            Frm.Controls.Add(Search)
            Frm.MinimizeBox = False
            Frm.MaximizeBox = False
            Frm.ShowInTaskbar = False
            Frm.KeyPreview = True
            AddHandler Frm.KeyDown, Sub(s, e) If e.KeyCode = Keys.Escape Then Frm.Close()
        End If
        Return Grid
    End Function

    ''' <summary>
    ''' The rows of the SQL, its values given as @V0, @V1 …; the grid shows the columns named in
    ''' Headers ("Column|Arabic|English"), in that order, and hides the others.
    ''' </summary>
    Public Shared Sub FillList(ByVal Grid As DataGridView, ByVal Headers() As String, ByVal Sql As String, ByVal ParamArray Values() As Object)
        Dim Tb As New DataTable
        Try
            Using Ad As New SqlDataAdapter(Sql, SqlConstring)
                For i As Integer = 0 To Values.Length - 1
                    Ad.SelectCommand.Parameters.AddWithValue("@V" & i, Values(i))
                Next
                Ad.Fill(Tb)
            End Using
        Catch ex As Exception
        End Try
        Grid.DataSource = Tb
        For Each Col As DataGridViewColumn In Grid.Columns
            Col.Visible = False
        Next
        For i As Integer = 0 To Headers.Length - 1
            Dim P() As String = Headers(i).Split("|"c)
            If Grid.Columns.Contains(P(0)) Then
                Grid.Columns(P(0)).Visible = True
                Grid.Columns(P(0)).HeaderText = If(currentLanguage = "en-Us", P(2), P(1))
                Grid.Columns(P(0)).DisplayIndex = i
            End If
        Next
    End Sub
End Class

' Two routines scan the invoice grid DGVINVOICE for rows with a given promotion number (SNo) and
' turn runs of those rows into priced groups. Rows are visited in grid order, and only while their
' St cell is 0. Quantities add up until they reach the row's QuantityS, and the collected row
' indexes are kept as one "&"-joined string. Each finished group sets its rows to St = 1 and fills
' SGroNo with a numbered "PZ" or "PS" label, so later passes by either routine skip those rows.
' Neither function assigns a return value, and any exception is shown in a message box.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmSalesInvoicesPos
    Inherits System.Windows.Forms.Form


#Region "Temp Validition"

    ''' <summary>
    ''' Makes the lowest-priced row in each full group free by setting its discount to its Price.
    ''' For example, with QuantityS 2 and two rows priced 10 and 8, the row priced 8 (TotalDetails
    ''' 8) gets Discount 8, Tax 0 and Net 0.
    ''' </summary>
    Public Function IsValisIndexPriceZero(ByVal SNo As String) As String
        Try

            Dim index As String
            Dim sGroNo As String
            Dim piecesIDS As String
            Dim rwArr As Array
            Dim iMaxSGroNo As String
            Dim DiscountSGroNo As String

            sGroNo = 1
            piecesIDS = 0
            index = ""
            DiscountSGroNo = "0"
            iMaxSGroNo = "0"

            ' Each matching row adds its Quantity to piecesIDS and its grid row index to the index
            ' list.
            For Each DGVINVOICESON As DataGridViewRow In DGVINVOICE.Rows
                If DGVINVOICESON.Cells("St").Value = 0 Then

                    If Val(DGVINVOICESON.Cells("SNo").Value) = SNo Then
                        piecesIDS = (Val(DGVINVOICESON.Cells("Quantity").Value) + Val(piecesIDS))
                        If index = "" Then
                            index = DGVINVOICESON.Cells("ItemID").RowIndex.ToString
                        Else

                            index = index & "&" & DGVINVOICESON.Cells("ItemID").RowIndex.ToString

                        End If

                        ' The threshold comes from the current row's QuantityS, so a group closes
                        ' on the first row that brings the running quantity up to that value.
                        If Val(piecesIDS) >= Val(DGVINVOICESON.Cells("QuantityS").Value) Then
                            rwArr = index.Split("&")


                            For rw = 0 To rwArr.Length - 1
                                If rw = 0 Then
                                    ' The first row's price starts the running minimum.
                                    DiscountSGroNo = Val(DGVINVOICE.Rows(rwArr(0)).Cells("Price").Value)
                                End If
                                ' The comparison is >=, so when prices are equal the later row in
                                ' the group receives the discount.
                                If Val(DiscountSGroNo) >= Val(DGVINVOICE.Rows(rwArr(rw)).Cells("Price").Value) Then
                                    DiscountSGroNo = Val(DGVINVOICE.Rows(rwArr(rw)).Cells("Price").Value)
                                    iMaxSGroNo = rwArr(rw)

                                End If

                                DGVINVOICE.Rows(rwArr(rw)).Cells("St").Value = 1
                                DGVINVOICE.Rows(rwArr(rw)).Cells("SGroNo").Value = "PZ" & sGroNo

                            Next

                            DGVINVOICE.Rows(iMaxSGroNo).Cells("DiscountDetails").Value = DiscountSGroNo
                            ' Tax is applied only to the part left after the discount:
                            ' (TotalDetails - DiscountDetails) * TaxPerItem / 100.
                            DGVINVOICE.Rows(iMaxSGroNo).Cells("TaxDetails").Value = Math.Round(((Val(DGVINVOICE.Rows(iMaxSGroNo).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(iMaxSGroNo).Cells("DiscountDetails").Value)) * Val(DGVINVOICE.Rows(iMaxSGroNo).Cells("TaxPerItem").Value) * 0.01), 3)
                            DGVINVOICE.Rows(iMaxSGroNo).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(iMaxSGroNo).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(iMaxSGroNo).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(iMaxSGroNo).Cells("TaxDetails").Value), 3)

                            ' Resetting here lets the next matching rows form a new group with a
                            ' number one higher.
                            piecesIDS = 0
                            DiscountSGroNo = 0
                            iMaxSGroNo = 0
                            index = ""
                            sGroNo = sGroNo + 1


                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Spreads a set price, PriceS, across each full group so that each row's NetDetails becomes
    ''' PriceS / QuantityS. For example, PriceS 20, QuantityS 2, TaxPerItem 5 and TotalDetails 12
    ''' give UnitPrice 10, TaxTotal 0.476, discount 2.476 and net 10.
    ''' </summary>
    Public Function IsValisIndexPriceStand(ByVal SNo As String) As String

        Try
            Dim index As String
            Dim sGroNo As String
            Dim piecesIDS As String
            Dim rwArr As Array
            Dim iMaxSGroNo As String
            Dim IndexDiscount As String
            Dim TotalPrice As String

            sGroNo = 1
            piecesIDS = 0
            index = ""
            TotalPrice = "0"
            iMaxSGroNo = "0"
            IndexDiscount = "0"


            For Each DGVINVOICESON As DataGridViewRow In DGVINVOICE.Rows
                If DGVINVOICESON.Cells("St").Value = 0 Then

                    If Val(DGVINVOICESON.Cells("SNo").Value) = SNo Then
                        piecesIDS = (Val(DGVINVOICESON.Cells("Quantity").Value) + Val(piecesIDS))
                        TotalPrice = (Val(DGVINVOICESON.Cells("TotalDetails").Value) + Val(TotalPrice))

                        If index = "" Then
                            index = DGVINVOICESON.Cells("ItemID").RowIndex.ToString
                        Else

                            index = index & "&" & DGVINVOICESON.Cells("ItemID").RowIndex.ToString

                        End If

                        If Val(piecesIDS) >= Val(DGVINVOICESON.Cells("QuantityS").Value) Then
                            ' IndexDiscount is PriceS with its tax removed. The group is converted
                            ' only when the sum of its TotalDetails is at least this amount.
                            IndexDiscount = Math.Round(Val(DGVINVOICESON.Cells("PriceS").Value) / ((Val(DGVINVOICESON.Cells("TaxPerItem").Value) * 0.01) + 1), 3)
                            If Val(TotalPrice) >= Val(IndexDiscount) Then


                                Dim Discount As String = "0"
                                rwArr = index.Split("&")
                                For rw = 0 To rwArr.Length - 1

                                    iMaxSGroNo = rwArr(rw)
                                    ' Removing a row in the Else branch can leave a trailing "&".
                                    ' That splits into an empty entry, which is skipped here.
                                    If iMaxSGroNo <> "" Then

                                        Dim UnitPrice As String = Math.Round(Val(DGVINVOICE.Rows(iMaxSGroNo).Cells("PriceS").Value) / Val(DGVINVOICE.Rows(iMaxSGroNo).Cells("QuantityS").Value), 3)
                                        ' TaxTotal is the tax portion contained in the
                                        ' tax-inclusive UnitPrice.
                                        Dim TaxTotal As String = Math.Round(Val(UnitPrice) - (Val(UnitPrice) / ((Val(DGVINVOICE.Rows(iMaxSGroNo).Cells("TaxPerItem").Value) * 0.01) + 1)), 3)
                                        Dim newPrice As String = Val(DGVINVOICE.Rows(iMaxSGroNo).Cells("TotalDetails").Value) - Val(UnitPrice) + Val(TaxTotal)
                                        ' If the discount would be negative, it is set to 0 and
                                        ' the negative amount stays in Discount. Discount is not
                                        ' reset, so that amount is added to the discounts of the
                                        ' following rows in the group.
                                        If Val(newPrice) + Val(Discount) < 0 Then
                                            Discount = Val(newPrice) + Val(Discount)
                                            newPrice = 0
                                        Else
                                            newPrice = Val(newPrice) + Val(Discount)
                                        End If
                                        DGVINVOICE.Rows(iMaxSGroNo).Cells("DiscountDetails").Value = Math.Round(Val(newPrice), 3)
                                        DGVINVOICE.Rows(iMaxSGroNo).Cells("TaxDetails").Value = Math.Round(Val(TaxTotal), 3)
                                        ' For a row whose discount was not clamped, this works out
                                        ' to exactly UnitPrice.
                                        DGVINVOICE.Rows(iMaxSGroNo).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(iMaxSGroNo).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(iMaxSGroNo).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(iMaxSGroNo).Cells("TaxDetails").Value), 3)

                                        DGVINVOICE.Rows(iMaxSGroNo).Cells("St").Value = 1
                                        DGVINVOICE.Rows(iMaxSGroNo).Cells("SGroNo").Value = "PS" & sGroNo
                                    End If



                                Next

                                piecesIDS = 0
                                TotalPrice = 0
                                iMaxSGroNo = 0
                                index = ""
                                sGroNo = sGroNo + 1

                            Else
                                ' If the total is below the set price, the current row's index
                                ' characters are cut off the end of the list, leaving its
                                ' separator. Its quantity and total are subtracted, and the row
                                ' keeps St = 0, so accumulation carries on with the next matching
                                ' row.
                                Dim TempIndex As String = index
                                index = TempIndex.Substring(0, Val(Len(TempIndex)) - Val(Len(DGVINVOICESON.Cells("ItemID").RowIndex.ToString)))
                                piecesIDS = Val(piecesIDS) - Val(DGVINVOICESON.Cells("Quantity").Value)
                                TotalPrice = Val(TotalPrice) - Val(DGVINVOICESON.Cells("TotalDetails").Value)
                            End If

                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
#End Region

End Class

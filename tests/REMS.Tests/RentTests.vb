''' <summary>
''' Rent: payments recorded with Rent_Payment, rent details and rent payments listed.
''' </summary>
Public Class RentTests

    ''' <summary>
    ''' Three customers are added: two licensees with rent details and one buyer without any. R1 has
    ''' deposit 5000 and monthly rent 1200, and R2 has deposit 7000 and rent 1500.
    ''' </summary>
    Private Sub AddRents()
        Sql("insert into customer values('C1','Ann','Licensee','Yes','No')")
        Sql("insert into customer values('C2','Bob','Licensee','Yes','No')")
        Sql("insert into customer values('C3','Cat','Buyer','No','No')")
        Sql("insert into property values('P1','1 High Street','Rented','No')")
        Sql("insert into property values('P2','2 High Street','Rented','No')")
        Sql("insert into rent_detail values('R1','P1','C1','2026-01-01','2026-12-31',5000,1200,'No')")
        Sql("insert into rent_detail values('R2','P2','C2','2026-02-01','2027-01-31',7000,1500,'No')")
    End Sub

    <Fact>
    Public Sub APaymentIsRecordedForTheRentDetailChosenWithItsBalance()
        Run(Sub()
                AddRents()
                m.Show()
                m.RentPaymentToolStripMenuItem.PerformClick()
                ' With no payments stored, the first payment id is RP1.
                Assert.Equal("RP1", Opened(Of Rent_Payment)().txtrpid.Text)
                Opened(Of Rent_Payment)().btnbrowse.PerformClick()
                ' Clicking row 1 picks R2 into the payment screen. The browse screen was opened
                ' from Rent_Payment.
                ClickCell(Opened(Of view_rent_detail)().dgrent_detail, 1, 2)
                Dim payment As Rent_Payment = Opened(Of Rent_Payment)()
                Assert.Equal("R2", payment.txtrent_id.Text)
                payment.cbcmonth.SelectedItem = "December"
                payment.dtpdate_pay.Value = New Date(2026, 12, 5)
                payment.txtamount_paid.Text = "1000"
                ' The balance is worked out as the amount is typed: R2's rent 1500 minus the 1000
                ' paid gives 500.
                Assert.Equal("500", payment.txtbalance.Text)
                payment.btnsave.PerformClick()
                Assert.Equal("R2|December|1000|500|No", Sql("select rent_id||'|'||month_pay||'|'||amount_paid||'|'||Balance||'|'||[delete] from rent_payment where rpid='RP1'"))
                Assert.Equal(New Date(2026, 12, 5), CDate(Sql("select date_pay from rent_payment")))
                ' After the save the id moves on to RP2 and the fields empty. So the second save
                ' is refused, and the count stays at 1.
                Assert.Equal("RP2", payment.txtrpid.Text)
                payment.btnsave.PerformClick()
                Assert.Equal({"Insert Info: 1 record added", "Error: Please Enter all required details"}, Boxes)
                Assert.Equal(1L, Sql("select count(*) from rent_payment"))
            End Sub)
    End Sub

    <Fact>
    Public Sub RentDetailsAreListedFoundByDepositAndOpenTheirPropertyAndCustomer()
        Run(Sub()
                AddRents()
                m.Show()
                m.RentDetailsToolStripMenuItem.PerformClick()
                Dim details As view_rent_detail = Opened(Of view_rent_detail)()
                Assert.Equal(2, details.dgrent_detail.Rows.Count)
                ' The search text 7 matches R2's deposit of 7000 and no field of R1.
                details.txtsearch.Text = "7"
                Assert.Equal({"R2"}, details.dgrent_detail.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value))
                ' Column 1 opens View_Property narrowed to that row's property, and column 2 opens
                ' View_Customer narrowed to its customer.
                ClickCell(details.dgrent_detail, 0, 1)
                Assert.Equal({"P2"}, Opened(Of View_Property)().dgproperty.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value))
                ClickCell(details.dgrent_detail, 0, 2)
                Assert.Equal({"C2"}, Opened(Of View_Customer)().dgcustomer.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value))

                ' R3 has a NULL end date and deposit 4000. Searching 4 keeps only R3, and clicking
                ' its NULL column 4 must not throw.
                Sql("insert into rent_detail values('R3','P1','C1','2026-01-01',NULL,4000,900,'No')")
                details.txtsearch.Text = "4"
                ClickCell(details.dgrent_detail, 0, 4)
                ' Searching 9 empties the grid. The digit 9 appears only in R3's rent of 900, so
                ' that column is not searched.
                details.txtsearch.Text = "9"
                Assert.Equal("No record to display", details.lblviewrentdetail.Text)
                Assert.Equal(0, details.dgrent_detail.Rows.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub RentPaymentsAreListedAndFilteredByLicensee()
        Run(Sub()
                AddRents()
                ' Two payments belong to R1 (Ann, through C1) and one belongs to R2 (Bob).
                Sql("insert into rent_payment values('RP1','R1','January','2026-01-05',1200,0,'No')")
                Sql("insert into rent_payment values('RP2','R2','February','2026-02-05',1000,500,'No')")
                Sql("insert into rent_payment values('RP3','R1','February','2026-02-05',1200,0,'No')")
                m.Show()
                m.ViewRentPaymentsToolStripMenuItem.PerformClick()
                Dim payments As View_Rent_Payment = Opened(Of View_Rent_Payment)()
                Assert.Equal(3, payments.dgrent_pay.Rows.Count)
                ' The combo lists only licensees who have rent details, so the buyer Cat is left
                ' out.
                Assert.Equal({"Ann", "Bob"}, payments.cbcsearch.Items.Cast(Of String)())
                payments.cbcsearch.SelectedItem = "Ann"
                ' Choosing Ann keeps only the payments of her rent detail R1.
                Assert.Equal({"RP1", "RP3"}, payments.dgrent_pay.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value))
            End Sub)
    End Sub
End Class

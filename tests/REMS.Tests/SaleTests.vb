''' <summary>
''' A sale, with the customer and the property chosen from View_Customer and View_Property.
''' </summary>
Public Class SaleTests

    ''' <summary>
    ''' P2 is already Sold, so the property browser offers only P1.
    ''' </summary>
    <Fact>
    Public Sub ASaleIsRecordedWithTheChosenCustomerAndProperty()
        Run(Sub()
                Sql("insert into customer values('C1','Ann','Buyer','No','No')")
                Sql("insert into customer values('C2','Bob','Buyer','No','No')")
                Sql("insert into property values('P1','1 High Street','Available','No')")
                Sql("insert into property values('P2','2 High Street','Sold','No')")
                m.Show()
                m.NewSaleToolStripMenuItem.PerformClick()
                Assert.Equal("S1", Opened(Of sale)().txtsid.Text)
                Opened(Of sale)().btnbrowsecid.PerformClick()
                Dim customers As View_Customer = Opened(Of View_Customer)()
                Assert.Equal(2, customers.dgcustomer.Rows.Count)
                ' Clicking row 1 puts Bob's id C2 into the sale screen.
                ClickCell(customers.dgcustomer, 1, 1)
                Assert.Equal("C2", Opened(Of sale)().txtcid.Text)
                Opened(Of sale)().btnbrowsepid.PerformClick()
                Dim properties As View_Property = Opened(Of View_Property)()
                Assert.Equal({"P1"}, properties.dgproperty.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value))
                ClickCell(properties.dgproperty, 0, 1)
                Dim entry As sale = Opened(Of sale)()
                Assert.Equal({"C2", "P1"}, {entry.txtcid.Text, entry.txtpid.Text})
                entry.dtpsale.Value = New Date(2026, 12, 1)
                entry.btnsave.PerformClick()
                ' sale_date is stored as the short date text of the current culture, not as an ISO
                ' date.
                Assert.Equal("C2|P1|" & FormatDateTime(New Date(2026, 12, 1), DateFormat.ShortDate), Sql("select cid||'|'||pid||'|'||sale_date from sale where sid='S1'"))
                ' Saving a sale also marks the property Sold and the customer linked.
                Assert.Equal("Sold", Sql("select status from property where pid='P1'"))
                Assert.Equal("Yes", Sql("select linked from customer where cid='C2'"))
                ' After the save the screen empties, and the id moves on to S2.
                Assert.Equal({"S2", "", ""}, {entry.txtsid.Text, entry.txtcid.Text, entry.txtpid.Text})
            End Sub)
    End Sub

    ''' <summary>
    ''' With S1 to S3 stored and S2 deleted, two rows remain. The next id is S4, so it follows the
    ''' last id and not the row count, which would give S3.
    ''' </summary>
    <Fact>
    Public Sub TheNextSaleIdFollowsTheLastIdInUseAndIsZeroWhenItCannotBeRead()
        Run(Sub()
                For i As Integer = 1 To 3
                    Sql("insert into sale values('S" & i & "','C1','P" & i & "','01/12/2026','No')")
                Next
                Sql("delete from sale where sid='S2'")
                m.Show()
                m.NewSaleToolStripMenuItem.PerformClick()
                Assert.Equal("S4", Opened(Of sale)().txtsid.Text)
                ' With the table dropped the id cannot be read. Showing a new sale screen then
                ' raises the Autogen error box and falls back to S0.
                Sql("drop table sale")
                Dim entry As New sale
                entry.Show()
                Assert.StartsWith("Autogen error: Error : ", Boxes.Single())
                Assert.Equal("S0", entry.txtsid.Text)
            End Sub)
    End Sub

    ''' <summary>
    ''' No customer is chosen. With no replies queued, both boxes are answered No.
    ''' </summary>
    <Fact>
    Public Sub TheSaleScreenWantsACustomerBeforeAPropertyAndBothBeforeSaving()
        Run(Sub()
                m.Show()
                m.NewSaleToolStripMenuItem.PerformClick()
                Dim entry As sale = Opened(Of sale)()
                entry.btnbrowsepid.PerformClick()
                entry.btnsave.PerformClick()
                Assert.Equal({"Sale Detail info: Please select Customer ID first.", "Error: Please Enter all required details"}, Boxes)
                ' Asking for a property before a customer shows a box and opens no property
                ' browser. Saving with empty fields inserts nothing.
                Assert.False(Application.OpenForms.OfType(Of View_Property)().Any())
                Assert.Equal(0L, Sql("select count(*) from sale"))
            End Sub)
    End Sub
End Class

Imports Xunit
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's jobs, run through its forms against the payroll database as db/payroll.sql
''' seeds it: E101 has three leave rows, E102 two, E103 and E104 none.
''' </summary>
Public Class FormTests

    ''' <summary>
    ''' Program.Main blocks in Application.Run until the leave form closes, so the checks run from a
    ''' timer tick on the UI thread while that message loop runs. Closing the leave form at the end
    ''' of the tick is what lets Main return.
    ''' </summary>
    <Fact>
    Public Sub StartShowsAddressBookAndLeaveForm()
        Dim intAddressRows, intLeaveForms As Integer
        Dim blnBookClosed As Boolean
        Using tmrLook As New Timer With {.Interval = 200}
            AddHandler tmrLook.Tick, Sub()
                ' Stopped first so the tick runs only once; a second tick would find no forms left
                ' and Single would throw.
                tmrLook.Stop()
                Dim book = Application.OpenForms.OfType(Of frmAddress).Single()
                Dim grid = CType(Ctl(book, "dgrAddress"), DataGrid)
                ' The grid's binding count is compared with COUNT(*) from the database, which
                ' ExecuteScalar returns as a Long, hence the CInt.
                intAddressRows = book.BindingContext(grid.DataSource, grid.DataMember).Count
                Click(book, "btnClose")
                ' Read after the click, so it shows whether btnClose closed only the address book
                ' and left the one leave form running.
                blnBookClosed = Not Application.OpenForms.OfType(Of frmAddress).Any()
                intLeaveForms = Application.OpenForms.OfType(Of frmLeaves).Count()
                Application.OpenForms.OfType(Of frmLeaves).Single().Close()
            End Sub
            tmrLook.Start()
            Program.Main()
        End Using
        Assert.Equal(CInt(Query("SELECT COUNT(*) FROM Address")), intAddressRows)
        Assert.True(blnBookClosed)
        Assert.Equal(1, intLeaveForms)
    End Sub

    <Fact>
    Public Sub ChoosingAnEmployeeShowsItsLeaves()
        ' Samuel Brooks (E104) is the first name in the list.
        Using frm = OpenLeaves("E104")
            Assert.Equal("Fresno", Ctl(frm, "lblCity").Text)
            ' E104 has no leave rows in the seed, so the form shows this text instead of an "n of
            ' m" count.
            Assert.Equal("No Records Available", Ctl(frm, "lblRecordCount").Text)

            Dim cboNames = CType(Ctl(frm, "cboNames"), ComboBox)
            Assert.Contains("Maria Lopez", cboNames.Items.Cast(Of Object).Select(AddressOf cboNames.GetItemText))
            ' Setting SelectedValue again is enough to load another employee's leaves; E101's
            ' three rows come ordered by LeaveID, so the first one is Vacation.
            cboNames.SelectedValue = "E101"
            Assert.Equal("E101", Ctl(frm, "lblEmpID").Text)
            Assert.Equal("Springfield", Ctl(frm, "lblCity").Text)
            Assert.Equal("01/12/2026", Ctl(frm, "dtpDate").Text)
            Assert.Equal("Vacation", Ctl(frm, "txtReason").Text)
            Assert.Equal("1 of 3 Records", Ctl(frm, "lblRecordCount").Text)
        End Using
    End Sub

    <Fact>
    Public Sub NavigationMovesThroughRows()
        Using frm = OpenLeaves("E101")
            ' Moving past either end stays on the last or first row: Next after Last still reads 3
            ' of 3, and Previous after First still reads 1 of 3.
            Click(frm, "btnNext")
            Assert.Equal("2 of 3 Records", Ctl(frm, "lblRecordCount").Text)
            Click(frm, "btnLast")
            Click(frm, "btnNext")
            Assert.Equal("3 of 3 Records", Ctl(frm, "lblRecordCount").Text)
            Assert.Equal("Family event", Ctl(frm, "txtReason").Text)
            Click(frm, "btnPrevious")
            Assert.Equal("2 of 3 Records", Ctl(frm, "lblRecordCount").Text)
            Click(frm, "btnFirst")
            Click(frm, "btnPrevious")
            Assert.Equal("1 of 3 Records", Ctl(frm, "lblRecordCount").Text)
            Assert.Equal("Vacation", Ctl(frm, "txtReason").Text)
        End Using
    End Sub

    <Fact>
    Public Sub EditSaveYesWritesChange()
        Using frm = OpenLeaves("E102")
            Click(frm, "btnEdit")
            Type(frm, "txtReason", "Dentist")
            ' The single caption proves exactly one box appeared, and it was answered Yes.
            Assert.Equal({"Save Changes?"}, Click(frm, "btnSave", "Yes"))
            Assert.Equal("Dentist", Query("SELECT Reason FROM Leaves WHERE LeaveID = @p0", CurrentLeave(frm)("LeaveID")))
        End Using
    End Sub

    <Fact>
    Public Sub AddSaveYesInsertsRowForEmployee()
        Using frm = OpenLeaves("E104")
            Click(frm, "btnAdd")
            ' No EmpID is typed; the new row gets E104 from the column default that
            ' getEmpLeaveData sets.
            Type(frm, "txtPaid", "Paid")
            Type(frm, "txtReason", "Jury duty")
            Type(frm, "txtApproved", "Yes")
            Assert.Equal({"Save Changes?"}, Click(frm, "btnSave", "Yes"))
            Assert.Equal("E104", Query("SELECT EmpID FROM Leaves WHERE Reason = 'Jury duty'"))
            Assert.Equal("1 of 1 Records", Ctl(frm, "lblRecordCount").Text)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesRowOnlyWhenSaveSaysYes()
        Using frm = OpenLeaves("E102")
            Click(frm, "btnLast")
            Dim intLeaveID = CInt(CurrentLeave(frm)("LeaveID"))
            ' The deletion is confirmed but the save is refused. The count stays at two, so the
            ' row remains both in the form and in the database.
            Assert.Equal({"Confirm Deletion", "Save Changes?"}, Click(frm, "btnDelete", "Yes", "No"))
            Assert.Equal("1 of 2 Records", Ctl(frm, "lblRecordCount").Text)
            Assert.Equal(1L, Query("SELECT COUNT(*) FROM Leaves WHERE LeaveID = @p0", intLeaveID))

            Click(frm, "btnLast")
            ' The same row is deleted again, this time saving, so one row is left and the row's
            ' LeaveID no longer exists.
            Click(frm, "btnDelete", "Yes", "Yes")
            Assert.Equal("1 of 1 Records", Ctl(frm, "lblRecordCount").Text)
            Assert.Equal(0L, Query("SELECT COUNT(*) FROM Leaves WHERE LeaveID = @p0", intLeaveID))
        End Using
    End Sub

    <Fact>
    Public Sub SaveWithEmptyFieldShowsItsMessageAndWritesNothing()
        Using frm = OpenLeaves("E101")
            Click(frm, "btnEdit")
            Type(frm, "txtApproved", "")
            ' Only the field message appears and no Save Changes? box, so the seeded Yes stays in
            ' the database.
            Assert.Equal({"Approved Leave"}, Click(frm, "btnSave", "OK", "No"))
            Assert.Equal("Yes", Query("SELECT Approved FROM Leaves WHERE LeaveID = @p0", CurrentLeave(frm)("LeaveID")))

            ' The row stays open, so the user can fill the field in and save.
            Assert.False(CType(Ctl(frm, "txtApproved"), TextBox).ReadOnly)
            Type(frm, "txtApproved", "No")
            Assert.Equal({"Save Changes?"}, Click(frm, "btnSave", "Yes"))
            Assert.Equal("No", Query("SELECT Approved FROM Leaves WHERE LeaveID = @p0", CurrentLeave(frm)("LeaveID")))
        End Using
    End Sub

    <Fact>
    Public Sub SaveThatTheDatabaseRefusesShowsUpdateError()
        Using frm = OpenLeaves("E101")
            Click(frm, "btnLast")
            Click(frm, "btnEdit")
            Type(frm, "txtApproved", "Not yet")
            ' Only one answer is given. The Update Error box then gets an empty answer, matches no
            ' button, and has its first control clicked.
            Assert.Equal({"Save Changes?", "Update Error"}, Click(frm, "btnSave", "Yes"))
            ' The refused value never reaches the table, which keeps the seeded No for E101's last
            ' row.
            Assert.Equal("No", Query("SELECT Approved FROM Leaves WHERE LeaveID = @p0", CurrentLeave(frm)("LeaveID")))
        End Using
    End Sub

    <Fact>
    Public Sub EditCancelRestoresRowOnSecondRowAndAfterSave()
        Using frm = OpenLeaves("E101")
            Click(frm, "btnNext")
            Click(frm, "btnEdit")
            Type(frm, "txtReason", "Changed")
            Click(frm, "btnCancel")
            Assert.Equal("Doctor visit", Ctl(frm, "txtReason").Text)
            ' Checks the underlying row as well as the text box, so the cancel must undo the row's
            ' value and not only what the control shows.
            Assert.Equal("Doctor visit", CurrentLeave(frm)("Reason"))

            Click(frm, "btnEdit")
            Type(frm, "txtReason", "Seminar")
            Click(frm, "btnSave", "Yes")
            Click(frm, "btnEdit")
            Type(frm, "txtReason", "Changed")
            Click(frm, "btnCancel")
            Assert.Equal("Seminar", Ctl(frm, "txtReason").Text)
            Assert.Equal("Seminar", CurrentLeave(frm)("Reason"))
            ' The cancel goes back to the saved Seminar, not to the seeded value, and the database
            ' agrees.
            Assert.Equal("Seminar", Query("SELECT Reason FROM Leaves WHERE LeaveID = @p0", CurrentLeave(frm)("LeaveID")))
        End Using
        ' Edit with no row to edit, before and after an employee is chosen.
        Using frm As New frmLeaves
            ' No employee is chosen here. These clicks pass as long as Edit throws nothing when
            ' there is no row.
            frm.Show()
            Click(frm, "btnEdit")
        End Using
        Using frm = OpenLeaves("E103")
            Click(frm, "btnEdit")
        End Using
    End Sub

End Class

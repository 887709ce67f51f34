Imports MySqlConnector
''' <summary>
''' Drives the forms as a user would: a click moves the focus to the button first, which commits
''' text typed into a bound box, and each message box is answered with one of its buttons.
''' </summary>
Module FormDriver

    Function Ctl(ByVal frm As Form, ByVal strName As String) As Control
        Return frm.Controls.Find(strName, True)(0)
    End Function

    Sub Type(ByVal frm As Form, ByVal strName As String, ByVal strText As String)
        Ctl(frm, strName).Focus()
        Ctl(frm, strName).Text = strText
    End Sub

    ''' <summary>
    ''' Clicks the button, answers the message boxes it shows in turn with the given button texts
    ''' (a box with one button gets that one), and returns the boxes' captions.
    ''' </summary>
    Function Click(ByVal frm As Form, ByVal strName As String, ByVal ParamArray answers() As String) As List(Of String)
        Dim captions As New List(Of String)
        Using tmrAnswer As New Timer With {.Interval = 50}
            AddHandler tmrAnswer.Tick, Sub()
                For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToArray()
                    Dim answer = If(captions.Count < answers.Length, answers(captions.Count), "")
                    captions.Add(box.Text)
                    Dim btn = box.Controls.Cast(Of Control).FirstOrDefault(Function(c) c.Text = answer)
                    CType(If(btn, box.Controls(0)), Button).PerformClick()
                Next
            End Sub
            tmrAnswer.Start()
            Ctl(frm, strName).Focus()
            CType(Ctl(frm, strName), Button).PerformClick()
        End Using
        Return captions
    End Function

    ''' <summary>
    ''' Opens the leave form, drops the names list down and chooses the employee.
    ''' </summary>
    Function OpenLeaves(ByVal strEmpID As String) As frmLeaves
        Dim frm As New frmLeaves
        frm.Show()
        Dim cboNames = CType(Ctl(frm, "cboNames"), ComboBox)
        cboNames.DroppedDown = True
        cboNames.DroppedDown = False
        cboNames.SelectedValue = strEmpID
        Return frm
    End Function

    ''' <summary>
    ''' The leave row that the form's controls show.
    ''' </summary>
    Function CurrentLeave(ByVal frm As Form) As DataRowView
        Return CType(Ctl(frm, "txtReason").DataBindings(0).BindingManagerBase.Current, DataRowView)
    End Function

    ''' <summary>
    ''' Reads one value from the database; @p0, @p1 … take the values.
    ''' </summary>
    Function Query(ByVal strSQL As String, ByVal ParamArray values() As Object) As Object
        Using cnPayroll As New MySqlConnection("Server=localhost;Database=payroll;User ID=payroll;Password=payroll")
            cnPayroll.Open()
            Dim cmdQuery As New MySqlCommand(strSQL, cnPayroll)
            For i = 0 To values.Length - 1
                cmdQuery.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmdQuery.ExecuteScalar()
        End Using
    End Function

End Module

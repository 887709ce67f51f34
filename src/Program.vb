''' <summary>
''' Start of the program: shows the Address Book and runs the leave form as the main window.
''' </summary>
Public Module Program
    Public Sub Main()
        Dim frmAddressBook As New frmAddress
        frmAddressBook.Show()
        Application.Run(New frmLeaves)
    End Sub
End Module

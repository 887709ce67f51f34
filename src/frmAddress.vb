Public Class frmAddress

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Set only in frmAddress_Load.
    ''' </summary>
    Private mobjaddress As empData

    Private Sub frmAddress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Create instance of empData class 
        mobjaddress = New empData
        Dim mdstAddress As DataSet   'object for data
        mdstAddress = mobjaddress.getAddressData() 'Call Data class
        dgrAddress.DataSource = mdstAddress
        ' DataMember must name a table in the DataSet that getAddressData returns, or the grid
        ' cannot bind.
        dgrAddress.DataMember = "Address"   'Table name

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class

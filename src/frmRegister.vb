''' <summary>Registration form of clsRegister: the trial warning, the serial number and the key.</summary>
Public Class frmRegister

    Public Reg As clsRegister

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Reg is created after InitializeComponent and is given this form, so clsRegister gets a
        ' form whose labels and text boxes already exist.
        Reg = New clsRegister(Me)
    End Sub

    Public Sub ShowWarnings(ByVal title As String, ByVal description As String, ByVal killAfterClose As Boolean)
        Label1.Text = title
        Label2.Text = description
        ' killAfterClose ends nothing here; it only relabels bClose.
        If killAfterClose Then bClose.Text = "E&xit"
    End Sub

    Private Sub bRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRegister.Click
        ' The form closes only when the serial is accepted; a rejected one leaves it open for
        ' another try.
        If Reg.TestSerial(TextBox2.Text.Trim) Then
            MessageBox.Show("Thank you, the product is registered.", "Product Registration", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If
    End Sub

    Private Sub bUnregister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bUnregister.Click
        If Reg.RegistrationKill() Then Label2.Text = "Product is currently unregistered!!!"
    End Sub

End Class

Namespace SendSMS
''' <summary>
''' Help > About Us: what the program is. OK closes it.
''' </summary>
Partial Public Class AboutUs

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
End Namespace

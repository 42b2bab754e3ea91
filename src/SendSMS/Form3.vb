Imports System.IO

Namespace SendSMS
''' <summary>
''' The phone book list: one line of MyPhoneBook.sms (name, tab, number, tab, carrier) an entry.
''' Select or a double click closes it with the chosen line left in ListBox1.SelectedItem; Edit
''' opens EditPhoneBook for the chosen line.
''' </summary>
Partial Public Class Form3

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The chosen contact's carrier and its whole line, which EditPhoneBook reads.
    ''' </summary>
    Public Shared str As String
    Public Shared str1 As String

    ' The list is read again each time the form is shown, so contacts added or edited since then
    ' appear, with nothing chosen.
    Private Sub Form3_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then LoadPhoneBook()
    End Sub

    Private Sub LoadPhoneBook()
        Dim strFilepath As String = Directory.GetCurrentDirectory() & "\MyPhoneBook.sms"
        ListBox1.Items.Clear()
        If File.Exists(strFilepath) Then
            Dim oread As StreamReader = File.OpenText(strFilepath)
            While oread.Peek > -1
                ListBox1.Items.Add(oread.ReadLine)
            End While
            oread.Close()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ListBox1.DoubleClick
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        str1 = ListBox1.SelectedItem
        If str1 = "" Then Exit Sub

        Dim fields() As String = Split(str1, vbTab)
        str = fields(2)

        Dim E2P As New EditPhoneBook
        E2P.TxtName.Text = fields(0)
        E2P.TxtPhone.Text = fields(1)
        E2P.ShowDialog(Me)
        LoadPhoneBook()
    End Sub
End Class
End Namespace

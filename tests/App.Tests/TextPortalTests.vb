' Tests that drive SMSForm through its buttons, menus and dialogs as a user would, then check what
' the windows show, the .sms files hold and the requests the browser made. Each test gets its own
' instance, so it gets its own Site listener and its own empty current folder. Dialog-opening
' clicks go through Answering: message box texts are collected, and each other dialog gets the
' next listed step. Dispose releases the main form a test started.
Imports System.IO
Imports SendSMS
Imports Xunit

''' <summary>
''' Text Portal's jobs, each driven through SMSForm as a user would, in a folder of its own.
''' </summary>
Public Class TextPortalTests
    Implements IDisposable

    ''' <summary>
    ''' Constructing Site points WebRequest.DefaultWebProxy at its listener, so every page the
    ''' form's browsers fetch lands in site.Requests.
    ''' </summary>
    Private ReadOnly site As New Site
    ''' <summary>
    ''' Relative names such as "MyName.sms" below resolve in this fresh folder, so no test sees
    ''' another's files.
    ''' </summary>
    Private ReadOnly folder As String = NewWorkFolder()
    Private portal As SMSForm

    ''' <summary>
    ''' The form is shown, not only built, and kept in portal so Dispose can release it.
    ''' </summary>
    Private Function Start() As SMSForm
        portal = New SMSForm
        portal.Show()
        Return portal
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If portal IsNot Nothing Then portal.Dispose()
    End Sub

    ''' <summary>
    ''' Drops empty strings before comparing, so {"a", "", "b"} compares as {"a", "b"}.
    ''' </summary>
    Private Shared Function Lines(ByVal ParamArray items As String()) As String()
        Return items.Where(Function(line) line <> "").ToArray()
    End Function

    <Fact>
    Public Sub StartListsRememberedNamesAndNumbersCarriersAndAds()
        ' Each line becomes one item, and the trailing line break must not add an empty item.
        File.WriteAllText("MyName.sms", "Ann" & vbCrLf & "Bob" & vbCrLf)
        File.WriteAllText("MyPhone.sms", "5550001" & vbCrLf)
        Dim form As SMSForm = Start()

        Assert.Equal({"Ann", "Bob"}, form.ComboBox2.Items.Cast(Of String)())
        Assert.Equal({"5550001"}, form.ComboBox3.Items.Cast(Of String)())
        Assert.Equal("----Select Service Providers----", form.ComboBox1.SelectedItem)
        ' The first asserts the placeholder is chosen at start; this one asserts the carrier list
        ' ends with Wyndtell.
        Assert.Equal("Wyndtell", form.ComboBox1.Items(form.ComboBox1.Items.Count - 1))
        ' The ads load asynchronously, so events are pumped until both replies, each "Page of "
        ' plus its URL, have come back from Site.
        Assert.True(PumpUntil(Function() form.AxWebBrowser1.Text = "Page of http://www.textportal.example/ad.php" And
                                  form.AxWebBrowser2.Text = "Page of http://www.textportal.example/ad1.php"))
    End Sub

    <Fact>
    Public Sub SendRequestsTheGatewayResetsAndRemembersNameAndNumberOnce()
        Dim form As SMSForm = Start()
        ' The same name and number are sent twice, so the file checks below prove they are stored
        ' only once.
        For Each message As String In {"Hello", "Again"}
            form.TextBox1.Text = "555-1234"
            form.ComboBox2.Text = "Ann"
            form.ComboBox3.Text = "5550001"
            form.ComboBox1.SelectedItem = "Sprint"
            form.TextBox3.Text = message
            Assert.Equal({"Message was successfully sent."}, Answering(AddressOf form.Button1.PerformClick))
        Next

        ' A function rather than an array, so each call rereads the queue that Site's thread
        ' fills. Unescaping lets the expected URL hold plain spaces.
        Dim Sent = Function() site.Requests.Where(Function(url) url.Contains("/gateway.php")).Select(AddressOf Uri.UnescapeDataString).ToArray()
        Assert.True(PumpUntil(Function() Sent().Length = 2))
        ' mobile carries the carrier's index in ComboBox1, and the message has the reply number
        ' and site name appended.
        Assert.Equal("http://www.textportal.example/gateway.php?mode=1&name=Ann&cell=555-1234&mobile=" & form.ComboBox1.Items.IndexOf("Sprint") &
                     "&message=Hello Reply to 5550001 sent by textportal.example", Sent()(0))
        Assert.Equal("", form.TextBox1.Text)
        Assert.Equal("", form.TextBox3.Text)
        Assert.Equal("----Select Service Providers----", form.ComboBox1.SelectedItem)
        Assert.Equal({"Ann"}, File.ReadAllLines("MyName.sms"))
        Assert.Equal({"5550001"}, File.ReadAllLines("MyPhone.sms"))
        Assert.Equal({"Ann"}, form.ComboBox2.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub SendRefusesAnEmptyFieldAndANumberThatIsNoNumber()
        Dim form As SMSForm = Start()
        form.TextBox1.Text = "555-1234"
        form.ComboBox2.Text = "Ann"
        form.ComboBox3.Text = "5550001"
        form.ComboBox1.SelectedItem = "Sprint"
        ' TextBox3 is still empty here, so the first refusal is for a missing field.
        Assert.Equal({"Please Complete All Entries"}, Answering(AddressOf form.Button1.PerformClick))

        form.TextBox3.Text = "Hello"
        form.TextBox1.Text = "555-CALL"
        ' Letters in the number are refused, the entry is left as typed, and nothing is
        ' remembered.
        Assert.Equal({"Please Enter Valid Phone Number."}, Answering(AddressOf form.Button1.PerformClick))
        Assert.Equal("555-CALL", form.TextBox1.Text)
        Assert.False(File.Exists("MyName.sms"))
    End Sub

    <Fact>
    Public Sub PhoneBookChoiceFillsPhoneNumberAndCarrier()
        ' Tab-separated name, number and carrier, the layout Form3 lists.
        File.WriteAllLines("MyPhoneBook.sms", {"Ann" & vbTab & "555-1234" & vbTab & "Sprint", "Bob" & vbTab & "555-7777" & vbTab & "Telus"})
        Dim form As SMSForm = Start()

        Dim book As Form3 = Nothing
        ' Chooses the second line and closes with Select, so the main form fills the number and
        ' carrier from Bob's line.
        Answering(AddressOf form.Button2.PerformClick, Sub(f)
                                                           book = CType(f, Form3)
                                                           book.ListBox1.SelectedIndex = 1
                                                           book.Button1.PerformClick()
                                                       End Sub)
        Assert.Equal("555-7777", form.TextBox1.Text)
        Assert.Equal("Telus", form.ComboBox1.SelectedItem)

        form.TextBox1.Text = "555-4321"
        ' Answering only takes dialogs whose DialogResult is None, so without this reset the
        ' reused Form3 would never be answered.
        book.DialogResult = DialogResult.None ' as .NET's ShowDialog does, and Mono's does not
        ' Closed with nothing chosen, so the typed number must stay.
        Answering(AddressOf form.Button2.PerformClick, Sub(f) f.Close())
        Assert.Equal("555-4321", form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub AddContactAddsOnceRefusesADuplicateAndAnInvalidNumber()
        Dim form As SMSForm = Start()
        Dim Fill = Function(number As String) New Action(Of Form)(Sub(f)
                                                                        Dim add As AddToPhBook = CType(f, AddToPhBook)
                                                                        add.TextBox1.Text = "Ann"
                                                                        add.TextBox2.Text = number
                                                                        add.ComboBox1.SelectedItem = "Sprint"
                                                                        add.Button1.PerformClick()
                                                                    End Sub)

        ' After each message box closes, the same AddToPhBook comes back to the top as a new
        ' current form, so each of the four steps goes to the next appearance; the last presses
        ' Button2 to leave.
        Dim said As List(Of String) = Answering(AddressOf form.MenuItem7.PerformClick, Fill("555-1234"), Fill("555-1234"), Fill("555-CALL"),
                                                Sub(f) CType(f, AddToPhBook).Button2.PerformClick())
        Assert.Equal({"Contact Added", "Contact already exists", "Please fill the valid Phone Number."}, said)
        Assert.Equal({"Ann" & vbTab & "555-1234" & vbTab & "Sprint"}, File.ReadAllLines("MyPhoneBook.sms"))
    End Sub

    <Fact>
    Public Sub EditReplacesTheChosenContactsLine()
        File.WriteAllLines("MyPhoneBook.sms", {"Ann" & vbTab & "555-1234" & vbTab & "Sprint", "Bob" & vbTab & "555-7777" & vbTab & "Telus"})
        Dim form As SMSForm = Start()
        Dim filled As String = Nothing
        Dim listed As String() = Nothing

        ' Three steps follow one another: choose Ann and press Edit, change the number in
        ' EditPhoneBook and save, then read the reloaded list and close it.
        Dim said As List(Of String) = Answering(AddressOf form.Button2.PerformClick,
            Sub(f)
                Dim book As Form3 = CType(f, Form3)
                book.ListBox1.SelectedIndex = 0
                book.Button2.PerformClick()
            End Sub,
            Sub(f)
                Dim edit As EditPhoneBook = CType(f, EditPhoneBook)
                filled = edit.TxtName.Text & "," & edit.TxtPhone.Text & "," & edit.CmbProvider.SelectedItem
                edit.TxtPhone.Text = "555-9999"
                edit.BtnSave.PerformClick()
            End Sub,
            Sub(f)
                Dim book As Form3 = CType(f, Form3)
                listed = book.ListBox1.Items.Cast(Of String)().ToArray()
                book.Button1.PerformClick()
            End Sub)

        ' The edited line ends up after Bob's, not in Ann's old place.
        Dim edited As String() = {"Bob" & vbTab & "555-7777" & vbTab & "Telus", "Ann" & vbTab & "555-9999" & vbTab & "Sprint"}
        Assert.Equal("Ann,555-1234,Sprint", filled)
        Assert.Equal({"Entry Edited Successfully."}, said)
        Assert.Equal(edited, Lines(File.ReadAllLines("MyPhoneBook.sms")))
        Assert.Equal(edited, Lines(listed))
    End Sub

    <Fact>
    Public Sub AboutUsShowsTheAboutBoxAndExitEndsTheProgramFromMenuAndContextMenu()
        ' Both the main menu's exit item and the context menu's exit item are tried.
        For Each exitItem As Func(Of SMSForm, MenuItem) In {Function(f As SMSForm) f.MenuItem19, Function(f As SMSForm) f.MenuItem25}
            Dim form As SMSForm = New SMSForm
            Dim about As String = Nothing
            ' Exit ends the message loop, so each pass runs its own Application.Run, and this
            ' timer acts once that loop is running.
            Dim user As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler user.Tick, Sub()
                                      ' Stopped first so the steps run only once.
                                      user.Stop()
                                      Answering(AddressOf form.MenuItem17.PerformClick, Sub(f)
                                                                                            about = f.Text & ": " & CType(f, AboutUs).Label1.Text
                                                                                            CType(f, AboutUs).Button1.PerformClick()
                                                                                        End Sub)
                                      exitItem(form).PerformClick()
                                  End Sub
            user.Start()
            Application.Run(form)
            Assert.Equal("About Us: Text Portal", about)
            ' The form being disposed shows that the exit item ended the run.
            Assert.True(form.IsDisposed)
        Next
    End Sub

End Class

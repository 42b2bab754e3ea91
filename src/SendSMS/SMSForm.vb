' Runs the main SMS window: it sends a text message through a web gateway and keeps two small
' history files of the sender's own names and numbers. On load it fills the sender combo boxes
' from MyName.sms and MyPhone.sms in the current working directory, points two browser controls at
' ad pages and builds the carrier list. The phonebook handlers split the chosen tab-separated
' entry into the recipient number box and the carrier list. The send handler checks the fields and
' encodes them into a gateway query string. It then navigates a hidden browser control to that
' address, appends any new name or number to its history file and reloads both lists. The fields
' Uname, phone, provider and str are scratch state shared by these handlers.
Imports System.IO

Namespace SendSMS
Partial Public Class SMSForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' These dialogs are created once with the form and reused. ShowDialog hides them rather than
    ''' disposing them; PH reloads its list each time it opens, with nothing chosen.
    ''' </summary>
    Private PH As Form3 = New Form3
    Private A2P As AddToPhBook = New AddToPhBook
    Private E2P As EditPhoneBook = New EditPhoneBook
    Private AboutUs As AboutUs = New AboutUs
    ''' <summary>
    ''' Uname, phone, provider and str hold the parts of the last phonebook entry split by the pick
    ''' handlers; Button1_Click later overwrites provider with the carrier's list index as text.
    ''' </summary>
    Dim Uname As String
    Dim phone As String
    Dim provider As String
    Dim str As String

    Dim myremotepost As New Module1.remotePost_dll

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Lets the user pick a phonebook entry of the form name TAB phone TAB carrier, then copies the
    ''' phone into TextBox1 and selects the carrier in ComboBox1. MenuItem26_Click and
    ''' MenuItem21_Click repeat this logic line for line, so a change here must be copied to both.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        PH.ShowDialog(Me)

        str = PH.ListBox1.SelectedItem

        ' A cancelled dialog or no selection leaves str as Nothing, and VB's string "=" treats
        ' Nothing as equal to "", so the handler stops here.
        If str = "" Then Exit Sub

        ' InStr gives a 1-based position, so the substring keeps the tab: for
        ' "Ann<TAB>555-0100<TAB>Sprint" InStr is 4 and Uname becomes "Ann<TAB>"; with no tab InStr
        ' is 0 and Uname is empty.
        Uname = str.Substring(0, InStr(str, vbTab, CompareMethod.Text))
        ' Removing "Ann<TAB>" and trimming leaves "555-0100<TAB>Sprint" for the next split.
        str = Trim(Replace(str, Uname, ""))

        ' phone still ends with its tab ("555-0100<TAB>"), which is stripped only when it is
        ' copied into TextBox1 below; after this split str is just "Sprint".
        phone = str.Substring(0, InStr(str, vbTab, CompareMethod.Text))
        str = Trim(Replace(str, phone, ""))

        provider = str

        TextBox1.Text = Trim(Replace(phone, vbTab, ""))
        ' The carrier text must match a ComboBox1 item exactly to select it, because items are
        ' compared as strings.
        ComboBox1.SelectedItem = provider

    End Sub

    ''' <summary>
    ''' Prepares the window: it hides the sending browser, loads the two history lists, starts both
    ''' ad pages and fills the carrier list with a placeholder first.
    ''' </summary>
    Private Sub SMSForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' AxWebBrowser3 only carries the gateway request made by Button1_Click, so it is never
        ' shown.
        AxWebBrowser3.Visible = False

        Dim strpath As String
        Dim sFileName As String
        Dim FS As System.IO.FileStream
        Dim SR As System.IO.StreamReader

        ' The history files are resolved against the process's current directory, the same one
        ' Button1_Click writes to, so both must see the same working directory.
        strpath = System.IO.Directory.GetCurrentDirectory()

        sFileName = "\MyName.sms"
        If System.IO.File.Exists(strpath & sFileName) Then
            'File exists so open it for reading
            FS = New FileStream(strpath & sFileName, FileMode.Open, FileAccess.Read)

            'attach a reader to it
            SR = New System.IO.StreamReader(FS)

            'do this if there is more to read
            While SR.Peek > -1
                ' Each stored line becomes one selectable entry, in file order, duplicates
                ' included.
                ComboBox2.Items.Add(SR.ReadLine)
            End While

            SR.Close()
            FS.Close()
        End If

        sFileName = "\MyPhone.sms"
        If System.IO.File.Exists(strpath & sFileName) Then
            'File exists so open it for reading
            FS = New FileStream(strpath & sFileName, FileMode.Open, FileAccess.Read)

            'attach a reader to it
            SR = New System.IO.StreamReader(FS)

            'do this if there is more to read
            While SR.Peek > -1
                ' MyPhone.sms is read the same way into ComboBox3, the sender's own numbers.
                ComboBox3.Items.Add(SR.ReadLine)
            End While

            SR.Close()
            FS.Close()
        End If

        'navigate to the ad pages
        Dim Flags, TargetFrameName, PostData, Headers 'do not care
        Dim URL As String 'navigate here

        ' Flags, TargetFrameName, PostData and Headers are untyped (Object) because Navigate takes
        ' them as optional Object arguments; they are reset to 0 and "" before each call.
        Flags = 0
        TargetFrameName = ""
        PostData = ""
        Headers = ""

        URL = "http://www.textportal.example/ad1.php"

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        AxWebBrowser2.Navigate(URL, Flags, TargetFrameName, PostData, Headers)

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Flags = 0
        TargetFrameName = ""
        PostData = ""
        Headers = ""

        URL = "http://www.textportal.example/ad.php"

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        AxWebBrowser1.Navigate(URL, Flags, TargetFrameName, PostData, Headers)

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        'load service provider data

        ComboBox1.Items.Add("----Select Service Providers----")

        ' The placeholder is item 0 and starts selected; Button1_Click refuses to send while this
        ' exact string is still selected.
        ComboBox1.SelectedItem = "----Select Service Providers----"

        ' The position of each carrier is the number sent to the gateway, because Button1_Click
        ' sends SelectedIndex: "3 River Wireless" goes as 1, "ACS Wireless" as 2 and so on.
        ' Inserting, removing or reordering an item shifts the code of every carrier after it.
        ComboBox1.Items.Add("3 River Wireless")
        ComboBox1.Items.Add("ACS Wireless")
        ComboBox1.Items.Add("Advantage Communications")
        ComboBox1.Items.Add("Airtouch Pagers")
        ComboBox1.Items.Add("Alltel")
        ComboBox1.Items.Add("Alltel PCS")
        ComboBox1.Items.Add("AlphaNow")
        ComboBox1.Items.Add("Ameritech Clearpath")
        ComboBox1.Items.Add("Ameritech Paging")
        ComboBox1.Items.Add("Andhra Pradesh Airtel")
        ComboBox1.Items.Add("Arch Pagers - PageNet")
        ComboBox1.Items.Add("AT&amp;T PCS")
        ComboBox1.Items.Add("AT & T Pocketnet PCS")
        ComboBox1.Items.Add("BeeLine GSM")
        ComboBox1.Items.Add("Beepwear")
        ComboBox1.Items.Add("Bell Atlantic")
        ComboBox1.Items.Add("Bell Canada")
        ComboBox1.Items.Add("Bell Mobility")
        ComboBox1.Items.Add("Bell Mobility - Canada")
        ComboBox1.Items.Add("Bell South")
        ComboBox1.Items.Add("Bell South - Blackberry")
        ComboBox1.Items.Add("Bell South Mobility")
        ComboBox1.Items.Add("Blue Sky Frog")
        ComboBox1.Items.Add("Bluegrass Cellular")
        ComboBox1.Items.Add("Boost")
        ComboBox1.Items.Add("BPL mobile")
        ComboBox1.Items.Add("Cable & wireless (Panama) ")
        ComboBox1.Items.Add("Carolina Mobile Communications")
        ComboBox1.Items.Add("Cellular One")
        ComboBox1.Items.Add("Cellular One East Coast")
        ComboBox1.Items.Add("Cellular One PCS")
        ComboBox1.Items.Add("Cellular One South West")
        ComboBox1.Items.Add("Cellular One West")
        ComboBox1.Items.Add("Cellular South")
        ComboBox1.Items.Add("Central Vermont Communications")
        ComboBox1.Items.Add("CenturyTel")
        ComboBox1.Items.Add("Chennai RPG Cellular")
        ComboBox1.Items.Add("Chennai Skycell / Airtel")
        ComboBox1.Items.Add("Cincinnati Bell")
        ComboBox1.Items.Add("Cingular")
        ComboBox1.Items.Add("Cingular Wireless")
        ComboBox1.Items.Add("Clearnet")
        ComboBox1.Items.Add("Comcast")
        ComboBox1.Items.Add("Communication Specialists")
        ComboBox1.Items.Add("Comviq")
        ComboBox1.Items.Add("Cook Paging")
        ComboBox1.Items.Add("Corr Wireless Communications")
        ComboBox1.Items.Add("Delhi Aritel")
        ComboBox1.Items.Add("Delhi Hutch")
        ComboBox1.Items.Add("Digi-Page / Page Kansas")
        ComboBox1.Items.Add("Dobson Cellular Systems")
        ComboBox1.Items.Add("Dobson-Alex Wireless / Dobson-Cellular One")
        ComboBox1.Items.Add("DT T-Mobile")
        ComboBox1.Items.Add("Dutchtone / Orange-NL")
        ComboBox1.Items.Add("Edge Wireless")
        ComboBox1.Items.Add("EMT")
        ComboBox1.Items.Add("Escotel")
        ComboBox1.Items.Add("Fido")
        ComboBox1.Items.Add("Galaxy Corporation")
        ComboBox1.Items.Add("GCS Paging")
        ComboBox1.Items.Add("Goa BPLMobil")
        ComboBox1.Items.Add("Golden Telecom")
        ComboBox1.Items.Add("GrayLink / Porta-Phone")
        ComboBox1.Items.Add("GTE")
        ComboBox1.Items.Add("Gujarat Celforce")
        ComboBox1.Items.Add("Houston Cellular")
        ComboBox1.Items.Add("Idea Cellular")
        ComboBox1.Items.Add("Infopage Systems")
        ComboBox1.Items.Add("Inland Cellular Telephone")
        ComboBox1.Items.Add("JSM Tele-Page")
        ComboBox1.Items.Add("Kerala Escotel")
        ComboBox1.Items.Add("Kolkata Airtel")
        ComboBox1.Items.Add("Kyivstar")
        ComboBox1.Items.Add("Lauttamus Communication")
        ComboBox1.Items.Add("LMT")
        ComboBox1.Items.Add("Maharashtra BPL Mobile")
        ComboBox1.Items.Add("Maharashtra Idea Cellular")
        ComboBox1.Items.Add("Manitoba Telecom Systems")
        ComboBox1.Items.Add("MCI Page")
        ComboBox1.Items.Add("MCI Phone")
        ComboBox1.Items.Add("Meteor")
        ComboBox1.Items.Add("Metro PCS")
        ComboBox1.Items.Add("Metrocall")
        ComboBox1.Items.Add("Metrocall 2-way")
        ComboBox1.Items.Add("Microcell")
        ComboBox1.Items.Add("Midwest Wireless")
        ComboBox1.Items.Add("MiWorld")
        ComboBox1.Items.Add("Mobilecom PA")
        ComboBox1.Items.Add("Mobilecomm")
        ComboBox1.Items.Add("Mobileone")
        ComboBox1.Items.Add("Mobilfone")
        ComboBox1.Items.Add("Mobility Bermuda")
        ComboBox1.Items.Add("Mobistar Belgium")
        ComboBox1.Items.Add("Mobitel Tanzania")
        ComboBox1.Items.Add("Mobtel Srbija")
        ComboBox1.Items.Add("Morris Wireless")
        ComboBox1.Items.Add("Motient")
        ComboBox1.Items.Add("Movistar")
        ComboBox1.Items.Add("Mumbai BPL Mobile")
        ComboBox1.Items.Add("Mumbai Orange")
        ComboBox1.Items.Add("NBTel")
        ComboBox1.Items.Add("Netcom")
        ComboBox1.Items.Add("Nextel ")
        ComboBox1.Items.Add("Nextel - Brazil")
        ComboBox1.Items.Add("Nextel Pagers")
        ComboBox1.Items.Add("NPI Wireless")
        ComboBox1.Items.Add("Ntelos")
        ComboBox1.Items.Add("O2")
        ComboBox1.Items.Add("O2 - United Kingdom")
        ComboBox1.Items.Add("O2 (M-mail)")
        ComboBox1.Items.Add("Omnipoint")
        ComboBox1.Items.Add("One Connect Austria")
        ComboBox1.Items.Add("OnlineBeep")
        ComboBox1.Items.Add("Optus Mobile")
        ComboBox1.Items.Add("Orange")
        ComboBox1.Items.Add("Orange - NL / Dutchtone")
        ComboBox1.Items.Add("Orange Mumbai")
        ComboBox1.Items.Add("Oskar")
        ComboBox1.Items.Add("P & T Luxembourg")
        ComboBox1.Items.Add("Pacific Bell")
        ComboBox1.Items.Add("PageMart")
        ComboBox1.Items.Add("PageMart Advanced /2way")
        ComboBox1.Items.Add("PageMart Canada")
        ComboBox1.Items.Add("PageNet Canada")
        ComboBox1.Items.Add("PageOne NorthWest")
        ComboBox1.Items.Add("PCS One")
        ComboBox1.Items.Add("Pioneer / Enid Cellular")
        ComboBox1.Items.Add("Plus GSM - Poland")
        ComboBox1.Items.Add("Pondicherry BPL Mobile")
        ComboBox1.Items.Add("Powertel")
        ComboBox1.Items.Add("Price Communications")
        ComboBox1.Items.Add("Primco")
        ComboBox1.Items.Add("Primtel")
        ComboBox1.Items.Add("ProPage")
        ComboBox1.Items.Add("Public Service Cellular")
        ComboBox1.Items.Add("Qualcomm")
        ComboBox1.Items.Add("Qwest")
        ComboBox1.Items.Add("RAM Page")
        ComboBox1.Items.Add("Rogers AT&amp;T Wireless")
        ComboBox1.Items.Add("Rogers Canada")
        ComboBox1.Items.Add("Safaricom")
        ComboBox1.Items.Add("Satelindo GSM")
        ComboBox1.Items.Add("Satellink")
        ComboBox1.Items.Add("SBC Ameritech Paging")
        ComboBox1.Items.Add("SCS-900")
        ComboBox1.Items.Add("SFR France")
        ComboBox1.Items.Add("Simple Freedom")
        ComboBox1.Items.Add("Skytel Pagers")
        ComboBox1.Items.Add("Smart Telecom")
        ComboBox1.Items.Add("Southern LINC")
        ComboBox1.Items.Add("Southwestern Bell")
        ComboBox1.Items.Add("Sprint")
        ComboBox1.Items.Add("Sprint PCS")
        ComboBox1.Items.Add("ST Paging")
        ComboBox1.Items.Add("SunCom")
        ComboBox1.Items.Add("Sunrise Mobile")
        ComboBox1.Items.Add("Surewest Communicaitons")
        ComboBox1.Items.Add("Swisscom")
        ComboBox1.Items.Add("Tamil Nadu BPL Mobile")
        ComboBox1.Items.Add("Tele Danmark Mobil - Denmark")
        ComboBox1.Items.Add("Tele2 Latvia")
        ComboBox1.Items.Add("Telefonica Movistar")
        ComboBox1.Items.Add("Telenor")
        ComboBox1.Items.Add("Teletouch")
        ComboBox1.Items.Add("Telia Denmark")
        ComboBox1.Items.Add("Telus")
        ComboBox1.Items.Add("TIM")
        ComboBox1.Items.Add("T-Mobile / Voicestream")
        ComboBox1.Items.Add("T-Mobile Austria")
        ComboBox1.Items.Add("T-Mobile Germany")
        ComboBox1.Items.Add("T-Mobile UK")
        ComboBox1.Items.Add("Triton")
        ComboBox1.Items.Add("TSR Wireless")
        ComboBox1.Items.Add("UMC GSM - Ukraine")
        ComboBox1.Items.Add("Unicel")
        ComboBox1.Items.Add("Uraltel")
        ComboBox1.Items.Add("US Cellular")
        ComboBox1.Items.Add("US West")
        ComboBox1.Items.Add("Uttar Pradesh Escotel")
        ComboBox1.Items.Add("Verizon Pagers")
        ComboBox1.Items.Add("Verizon PCS")
        ComboBox1.Items.Add("Vessotel")
        ComboBox1.Items.Add("Virgin Mobile")
        ComboBox1.Items.Add("Vodafone Italy")
        ComboBox1.Items.Add("Vodafone Japan")
        ComboBox1.Items.Add("Vodafone Spain")
        ComboBox1.Items.Add("Vodafone UK")
        ComboBox1.Items.Add("WebLink Wireless")
        ComboBox1.Items.Add("West Central Wireless")
        ComboBox1.Items.Add("Western Wireless")
        ComboBox1.Items.Add("Wyndtell")

    End Sub

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Sends the message, then records the sender's name and number in their history files. A send
    ''' is attempted only when every field is filled, a carrier is chosen and both numbers are
    ''' numeric once dashes are removed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The recipient number, the sender's number, the message, the sender's name and a real
        ' carrier are all required; whitespace-only text counts as empty.
        If Trim(TextBox1.Text) = "" Or Trim(ComboBox3.Text) = "" Or Trim(TextBox3.Text) = "" Or Trim(ComboBox2.Text) = "" Or ComboBox1.SelectedItem = "----Select Service Providers----" Then
            MsgBox("Please Complete All Entries")
            Exit Sub
        End If

        Dim Cell
        Dim MyCel

        ' Dashes are dropped only for this check: "555-123-4567" becomes "5551234567" and passes
        ' IsNumeric, while "(555) 1234" does not.
        Cell = Replace(TextBox1.Text, "-", "")
        MyCel = Replace(ComboBox3.Text, "-", "")

        If IsNumeric(Cell) And IsNumeric(MyCel) Then

            Dim message_, mode_, myName_, cell_, reply_, carrier_
            Dim URL As String

            ' The selected index (1 or more here, since the placeholder was rejected) is stored as
            ' text and sent as the mobile parameter.
            provider = ComboBox1.SelectedIndex
            mode_ = 1
            myName_ = ComboBox2.Text
            ' The recipient number goes to the gateway exactly as typed, dashes included, not as
            ' the stripped Cell value.
            cell_ = TextBox1.Text
            ' The suffix is appended to the message text, so with message "Hi" and sender number
            ' "555-0100" the gateway receives "Hi Reply to 555-0100 sent by textportal.example".
            reply_ = " Reply to " + ComboBox3.Text + " sent by textportal.example"
            carrier_ = provider
            message_ = TextBox3.Text

            Dim Flags, TargetFrameName, PostData, Headers 'do not care
            Flags = 0
            TargetFrameName = ""
            PostData = ""
            Headers = ""

            ' Name, cell and message are escaped with Uri.EscapeDataString; mode and mobile are
            ' plain numbers. For example:
            ' gateway.php?mode=1&name=Ann&cell=555-0100&mobile=2&message=Hi%20Reply%20to...
            URL = "http://www.textportal.example/gateway.php?mode=" & mode_ & "&name=" & Uri.EscapeDataString(myName_) & "&cell=" & Uri.EscapeDataString(cell_) & _
            "&mobile=" & carrier_ & "&message=" & Uri.EscapeDataString(message_ & reply_) & ""

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' The request is made by navigating the hidden browser to the URL; this method does
            ' not read the page that comes back.
            AxWebBrowser3.Navigate(URL, Flags, TargetFrameName, PostData, Headers)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            ' The recipient, the message and the carrier are cleared for the next send; the
            ' sender's name and number stay in their boxes.
            TextBox1.Text = ""
            TextBox3.Text = ""
            ComboBox1.SelectedItem = "----Select Service Providers----"

            Dim strpath As String
            Dim sFileName As String
            Dim FS As System.IO.FileStream
            Dim SW As System.IO.StreamWriter
            Dim SR As System.IO.StreamReader

            ' This local str shadows the form field of the same name, so the phonebook scratch
            ' value is left untouched.
            Dim str As String 'temp variable

            'save to myname file
            strpath = System.IO.Directory.GetCurrentDirectory()

            sFileName = "\MyName.sms"
            If System.IO.File.Exists(strpath & sFileName) Then
                'File exists so open it for reading
                FS = New FileStream(strpath & sFileName, FileMode.Open, FileAccess.Read)

                'do not write the same info again
                'attach a reader to it
                SR = New System.IO.StreamReader(FS)

                'do this if there is more to read
                While SR.Peek > -1
                    ' ReadToEnd takes the whole file, so the loop body runs at most once; for an
                    ' empty file it never runs and str stays Nothing, which concatenates as "" in
                    ' the test below.
                    str = SR.ReadToEnd
                End While

                SR.Close()
                FS.Close()

                ' This is a case-insensitive test for a whole stored line. A value already stored
                ' is not appended again; for example "ann" is skipped when "Ann" is stored, but not
                ' when only "Joanna" is.
                If InStr(vbCrLf & str & vbCrLf, vbCrLf & ComboBox2.Text & vbCrLf, CompareMethod.Text) = 0 Then
                    ' Every entry written here ends with vbCrLf, so an appended name always starts
                    ' on its own line and stays matchable by the whole-line test.
                    FS = New FileStream(strpath & sFileName, FileMode.Append, FileAccess.Write)
                    'attach a writer to it
                    SW = New System.IO.StreamWriter(FS)
                    SW.Write(ComboBox2.Text & vbCrLf)
                    SW.Close()
                    FS.Close()
                End If
            Else
                'File doesn't exist so create it
                FS = New FileStream(strpath & sFileName, FileMode.Create, FileAccess.Write)

                'attach a writer to it
                SW = New System.IO.StreamWriter(FS)
                ' A missing file is created holding just the current name.
                SW.Write(ComboBox2.Text & vbCrLf)
                SW.Close()
                FS.Close()
            End If
            ' The list is cleared and rebuilt from the file after saving, so a name added just now
            ' shows up as a choice.
            ComboBox2.Items.Clear()
            'reload combobox
            strpath = System.IO.Directory.GetCurrentDirectory()

            sFileName = "\MyName.sms"
            If System.IO.File.Exists(strpath & sFileName) Then
                'File exists so open it for reading
                FS = New FileStream(strpath & sFileName, FileMode.Open, FileAccess.Read)

                'attach a reader to it
                SR = New System.IO.StreamReader(FS)

                'do this if there is more to read
                While SR.Peek > -1
                    ComboBox2.Items.Add(SR.ReadLine)
                End While

                SR.Close()
                FS.Close()
            End If
            'save to my phone number
            strpath = System.IO.Directory.GetCurrentDirectory()

            ' The sender's number is saved the same way as the name, as a whole-line,
            ' case-insensitive check followed by an append or a create.
            sFileName = "\MyPhone.sms"
            If System.IO.File.Exists(strpath & sFileName) Then
                'File exists so open it for reading
                FS = New FileStream(strpath & sFileName, FileMode.Open, FileAccess.Read)

                'attach a reader to it
                SR = New System.IO.StreamReader(FS)

                'do this if there is more to read
                While SR.Peek > -1
                    str = SR.ReadToEnd
                End While

                SR.Close()
                FS.Close()

                ' The number is compared as typed, so "555-0100" and "5550100" are kept as two
                ' separate entries.
                If InStr(vbCrLf & str & vbCrLf, vbCrLf & ComboBox3.Text & vbCrLf, CompareMethod.Text) = 0 Then
                    FS = New FileStream(strpath & sFileName, FileMode.Append, FileAccess.Write)
                    'attach a writer to it
                    SW = New System.IO.StreamWriter(FS)
                    SW.Write(ComboBox3.Text & vbCrLf)
                    SW.Close()
                    FS.Close()
                End If
            Else
                'File doesn't exist so create it
                FS = New FileStream(strpath & sFileName, FileMode.Create, FileAccess.Write)

                'attach a writer to it
                SW = New System.IO.StreamWriter(FS)
                SW.Write(ComboBox3.Text & vbCrLf)
                SW.Close()
                FS.Close()
            End If
            ' The number list is rebuilt from the file after saving, so a number added just now
            ' shows up as a choice.
            ComboBox3.Items.Clear()
            'reload combobox
            strpath = System.IO.Directory.GetCurrentDirectory()

            sFileName = "\MyPhone.sms"
            If System.IO.File.Exists(strpath & sFileName) Then
                'File exists so open it for reading
                FS = New FileStream(strpath & sFileName, FileMode.Open, FileAccess.Read)

                'attach a reader to it
                SR = New System.IO.StreamReader(FS)

                'do this if there is more to read
                While SR.Peek > -1
                    ComboBox3.Items.Add(SR.ReadLine)
                End While

                SR.Close()
                FS.Close()
            End If

            ' This confirmation comes after the navigation call and the file updates, whatever the
            ' gateway page shows.
            MsgBox("Message was successfully sent.")
        Else
            ' Reached when either number still contains anything but digits after dashes are
            ' removed, for example "(555)0100".
            MsgBox("Please Enter Valid Phone Number.")
        End If
    End Sub

    ''' <summary>
    ''' Opens the add-entry dialog, as MenuItem7_Click and MenuItem22_Click do; this one declares no
    ''' Handles clause.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A2P.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Same phonebook pick as Button2_Click: it splits the chosen entry into the recipient number
    ''' and the carrier.
    ''' </summary>
    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click

        PH.ShowDialog(Me)

        str = PH.ListBox1.SelectedItem

        If str = "" Then Exit Sub

        Uname = str.Substring(0, InStr(str, vbTab, CompareMethod.Text))
        str = Trim(Replace(str, Uname, ""))

        phone = str.Substring(0, InStr(str, vbTab, CompareMethod.Text))
        str = Trim(Replace(str, phone, ""))

        provider = str

        TextBox1.Text = Trim(Replace(phone, vbTab, ""))
        ComboBox1.SelectedItem = provider

    End Sub

    ''' <summary>
    ''' Opens the phonebook editing dialog; E2P is used nowhere else in this form.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        E2P.ShowDialog(Me)
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        A2P.ShowDialog(Me)
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        AboutUs.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' A third copy of the phonebook pick in Button2_Click, wired to another menu item.
    ''' </summary>
    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click

        PH.ShowDialog(Me)

        str = PH.ListBox1.SelectedItem

        If str = "" Then Exit Sub

        Uname = str.Substring(0, InStr(str, vbTab, CompareMethod.Text))
        str = Trim(Replace(str, Uname, ""))

        phone = str.Substring(0, InStr(str, vbTab, CompareMethod.Text))
        str = Trim(Replace(str, phone, ""))

        provider = str

        TextBox1.Text = Trim(Replace(phone, vbTab, ""))
        ComboBox1.SelectedItem = provider

    End Sub

    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        A2P.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Hands the address string to the Windows shell through Process.Start, which opens it with the
    ''' handler registered for it; this one declares no Handles clause.
    ''' </summary>
    Private Sub Panel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        System.Diagnostics.Process.Start("www.textportal.example")

    End Sub

    ''' <summary>
    ''' Same shell call as Panel2_Click, wired to Panel4's click.
    ''' </summary>
    Private Sub Panel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel4.Click

        System.Diagnostics.Process.Start("www.textportal.example")

    End Sub
End Class
End Namespace

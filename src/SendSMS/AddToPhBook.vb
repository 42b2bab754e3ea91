' A Windows Form adds a contact (name, phone number and service provider) to the tab-separated
' phone book file MyPhoneBook.sms in the process's current working directory. The Load handler
' fills the provider list with a placeholder item, and the Add handler treats that placeholder as
' "no provider chosen". The Add handler validates the inputs, checks the file for a number already
' on record, creates the file or appends to it, and then resets the form. The other button closes
' the form without writing anything.
Namespace SendSMS
Public Class AddToPhBook

    ''' <summary>
    ''' InitializeComponent must run here, before Load fires, because the Load and click handlers
    ''' all use ComboBox1, TextBox1 and TextBox2.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Dim oFile As System.IO.File
    ''' <summary>
    ''' The one contact line being added.
    ''' </summary>
    Dim NewEntry As String
    ''' <summary>
    ''' Every path through Button1_Click that opens oWrite or oread closes it again before the click
    ''' ends, so no stream stays open between clicks.
    ''' </summary>
    Dim oWrite As System.IO.StreamWriter
    Dim oread As System.IO.StreamReader
    ''' <summary>
    ''' This is set again on each Add click, so the phone book goes to whatever the working
    ''' directory is at that moment, not to a fixed folder.
    ''' </summary>
    Dim dirpath As String
    ''' <summary>
    ''' Button1_Click declares its own local str, so the file text it reads never lands in this
    ''' field.
    ''' </summary>
    Dim str As String
    ''' <summary>
    ''' The placeholder is added first and selected, so the form opens with no real provider chosen.
    ''' Its text must match the literal compared in Button1_Click exactly, or an unselected form
    ''' would pass validation.
    ''' </summary>
    Private Sub AddToPhBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.Items.Add("----Select Service Providers----")
        ComboBox1.SelectedItem = "----Select Service Providers----"

        ' Each provider is written to the file exactly as listed, trailing spaces and "&amp;"
        ' included, so renaming an item changes what later entries store.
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

    ''' <summary>
    ''' Closes the form without touching the phone book; anything typed is discarded.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Validates the three inputs, then either creates the phone book with its first line or
    ''' appends one line after a duplicate-number check. The fields are cleared after an add or a
    ''' duplicate, but they are kept after a bad number so the user can correct it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim numberOk As Boolean

        ' Trim makes a name or number of only spaces count as empty. Or, not OrElse, evaluates all
        ' three tests, which is harmless here because none of them has side effects.
        If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Or ComboBox1.SelectedItem = "----Select Service Providers----" Then
            MsgBox("Please Complete All Entries")
        Else
            Dim phno As String
            ' Dashes are removed only for the numeric and duplicate tests; the stored record keeps
            ' the number as typed. The designer caps the field at 15 characters.
            phno = Replace(TextBox2.Text, "-", "")
            ' IsNumeric accepts more than plain digits, for example a decimal point or a leading
            ' sign, so "12.5" or "+15551234" pass this test too.
            numberOk = IsNumeric(phno)
            If numberOk = True Then
                ' One record is name, tab, number as typed, tab, provider. For example, "Ann",
                ' "555-123-4567" and "Sprint" give "Ann<TAB>555-123-4567<TAB>Sprint". WriteLine
                ' adds the line break.
                NewEntry = TextBox1.Text & vbTab & TextBox2.Text & vbTab & ComboBox1.SelectedItem
                dirpath = System.IO.Directory.GetCurrentDirectory()
                Dim strFilepath As String
                ' The file name is fixed, and the backslash joins it to the directory returned
                ' above.
                strFilepath = dirpath & "\MyPhoneBook.sms"
                Dim str As String
                ' When the file does not exist yet, nothing can be a duplicate, so the entry is
                ' written straight away without a search.
                If Not System.IO.File.Exists(strFilepath) Then
                    oWrite = System.IO.File.CreateText(strFilepath)
                    oWrite.WriteLine(NewEntry)
                    oWrite.Close()
                    MsgBox("Contact Added")
                Else
                    oread = System.IO.File.OpenText(strFilepath)
                    ' The whole file is read into memory in one call. The duplicate test below is
                    ' a plain text search over that string, not a parse of each line.
                    str = oread.ReadToEnd()

                    ' The typed number, dashes removed, is searched for as a whole number field
                    ' (between two tabs) of the file text, dashes removed, so the same digits with
                    ' other dashes count as existing and a part of a longer number does not.
                    If InStr(Replace(str, "-", ""), vbTab & phno & vbTab, CompareMethod.Text) = 0 Then
                        ' Because the number is the only field with a tab on both sides, a name or
                        ' provider made of digits cannot cause a false match. For example, the
                        ' stored line "Ann<TAB>555-123-4567<TAB>Sprint" becomes
                        ' "...<TAB>5551234567<TAB>..."; typing "5551-234567" gives phno
                        ' "5551234567", which is found. The reader is closed before AppendText,
                        ' because File.OpenText allows other handles only to read, and opening the
                        ' same file for writing while it is open would fail.
                        oread.Close()
                        oWrite = System.IO.File.AppendText(strFilepath)
                        oWrite.WriteLine(NewEntry)
                        oWrite.Close()
                        MsgBox("Contact Added")
                    Else
                        ' A duplicate is not written, but control still falls through to the reset
                        ' below, so the typed entry is cleared.
                        oread.Close()
                        MsgBox("Contact already exists")

                    End If
                End If
                ' The reset runs after both "added" and "already exists". Setting SelectedItem
                ' back to the placeholder restores the state the next validation expects.
                TextBox1.Text = ""
                TextBox2.Text = ""
                ComboBox1.SelectedItem = "----Select Service Providers----"
            Else
                ' This branch skips the reset, so the name and provider stay filled in and only
                ' the number needs fixing.
                MsgBox("Please fill the valid Phone Number.")
                TextBox2.Focus()

            End If
        End If

    End Sub
End Class
End Namespace

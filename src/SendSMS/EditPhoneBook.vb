' Lets the user change one phone book entry and writes it back to MyPhoneBook.sms in the current
' working directory. On load, the provider combo box is filled with a fixed list and preselected
' from Form3.str. On save, the name, phone and provider are joined with tabs into one line, the
' old line taken from Form3.str1 is cut out of the file text, and the new line is appended. An
' edited entry therefore moves to the bottom of the file. The file is read through a FileStream
' and StreamReader that must be closed before File.CreateText rewrites the whole file.
Imports System.IO
Namespace SendSMS
Partial Public Class EditPhoneBook

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The save handler sets these fields as it goes. The full file path is dirpath joined with
    ''' Fname, which begins with its own backslash.
    ''' </summary>
    Dim dirpath As String
    Dim Fname As String
    Dim fs As FileStream
    Dim sw As StreamWriter
    Dim sr As StreamReader
    ''' <summary>
    ''' The save handler declares locals named str and phone that hide these two fields, so it never
    ''' reads or writes them.
    ''' </summary>
    Dim str As String
    Dim Uname As String
    Dim phone As String
    ''' <summary>
    ''' Closes the form without touching the file, so any edits in the boxes are discarded.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Items are added one by one on each load of a new form instance. The list order is the order
    ''' shown in the drop-down.
    ''' </summary>
    Private Sub EditPhoneBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Loading the list of mobile providers
        CmbProvider.Items.Add("3 River Wireless")
        CmbProvider.Items.Add("ACS Wireless")
        CmbProvider.Items.Add("Advantage Communications")
        CmbProvider.Items.Add("Airtouch Pagers")
        CmbProvider.Items.Add("Alltel")
        CmbProvider.Items.Add("Alltel PCS")
        CmbProvider.Items.Add("AlphaNow")
        CmbProvider.Items.Add("Ameritech Clearpath")
        CmbProvider.Items.Add("Ameritech Paging")
        CmbProvider.Items.Add("Andhra Pradesh Airtel")
        CmbProvider.Items.Add("Arch Pagers - PageNet")
        CmbProvider.Items.Add("AT&amp;T PCS")
        CmbProvider.Items.Add("AT & T Pocketnet PCS")
        CmbProvider.Items.Add("BeeLine GSM")
        CmbProvider.Items.Add("Beepwear")
        CmbProvider.Items.Add("Bell Atlantic")
        CmbProvider.Items.Add("Bell Canada")
        CmbProvider.Items.Add("Bell Mobility")
        CmbProvider.Items.Add("Bell Mobility - Canada")
        CmbProvider.Items.Add("Bell South")
        CmbProvider.Items.Add("Bell South - Blackberry")
        CmbProvider.Items.Add("Bell South Mobility")
        CmbProvider.Items.Add("Blue Sky Frog")
        CmbProvider.Items.Add("Bluegrass Cellular")
        CmbProvider.Items.Add("Boost")
        CmbProvider.Items.Add("BPL mobile")
        CmbProvider.Items.Add("Cable & wireless (Panama) ")
        CmbProvider.Items.Add("Carolina Mobile Communications")
        CmbProvider.Items.Add("Cellular One")
        CmbProvider.Items.Add("Cellular One East Coast")
        CmbProvider.Items.Add("Cellular One PCS")
        CmbProvider.Items.Add("Cellular One South West")
        CmbProvider.Items.Add("Cellular One West")
        CmbProvider.Items.Add("Cellular South")
        CmbProvider.Items.Add("Central Vermont Communications")
        CmbProvider.Items.Add("CenturyTel")
        CmbProvider.Items.Add("Chennai RPG Cellular")
        CmbProvider.Items.Add("Chennai Skycell / Airtel")
        CmbProvider.Items.Add("Cincinnati Bell")
        CmbProvider.Items.Add("Cingular")
        CmbProvider.Items.Add("Cingular Wireless")
        CmbProvider.Items.Add("Clearnet")
        CmbProvider.Items.Add("Comcast")
        CmbProvider.Items.Add("Communication Specialists")
        CmbProvider.Items.Add("Comviq")
        CmbProvider.Items.Add("Cook Paging")
        CmbProvider.Items.Add("Corr Wireless Communications")
        CmbProvider.Items.Add("Delhi Aritel")
        CmbProvider.Items.Add("Delhi Hutch")
        CmbProvider.Items.Add("Digi-Page / Page Kansas")
        CmbProvider.Items.Add("Dobson Cellular Systems")
        CmbProvider.Items.Add("Dobson-Alex Wireless / Dobson-Cellular One")
        CmbProvider.Items.Add("DT T-Mobile")
        CmbProvider.Items.Add("Dutchtone / Orange-NL")
        CmbProvider.Items.Add("Edge Wireless")
        CmbProvider.Items.Add("EMT")
        CmbProvider.Items.Add("Escotel")
        CmbProvider.Items.Add("Fido")
        CmbProvider.Items.Add("Galaxy Corporation")
        CmbProvider.Items.Add("GCS Paging")
        CmbProvider.Items.Add("Goa BPLMobil")
        CmbProvider.Items.Add("Golden Telecom")
        CmbProvider.Items.Add("GrayLink / Porta-Phone")
        CmbProvider.Items.Add("GTE")
        CmbProvider.Items.Add("Gujarat Celforce")
        CmbProvider.Items.Add("Houston Cellular")
        CmbProvider.Items.Add("Idea Cellular")
        CmbProvider.Items.Add("Infopage Systems")
        CmbProvider.Items.Add("Inland Cellular Telephone")
        CmbProvider.Items.Add("JSM Tele-Page")
        CmbProvider.Items.Add("Kerala Escotel")
        CmbProvider.Items.Add("Kolkata Airtel")
        CmbProvider.Items.Add("Kyivstar")
        CmbProvider.Items.Add("Lauttamus Communication")
        CmbProvider.Items.Add("LMT")
        CmbProvider.Items.Add("Maharashtra BPL Mobile")
        CmbProvider.Items.Add("Maharashtra Idea Cellular")
        CmbProvider.Items.Add("Manitoba Telecom Systems")
        CmbProvider.Items.Add("MCI Page")
        CmbProvider.Items.Add("MCI Phone")
        CmbProvider.Items.Add("Meteor")
        CmbProvider.Items.Add("Metro PCS")
        CmbProvider.Items.Add("Metrocall")
        CmbProvider.Items.Add("Metrocall 2-way")
        CmbProvider.Items.Add("Microcell")
        CmbProvider.Items.Add("Midwest Wireless")
        CmbProvider.Items.Add("MiWorld")
        CmbProvider.Items.Add("Mobilecom PA")
        CmbProvider.Items.Add("Mobilecomm")
        CmbProvider.Items.Add("Mobileone")
        CmbProvider.Items.Add("Mobilfone")
        CmbProvider.Items.Add("Mobility Bermuda")
        CmbProvider.Items.Add("Mobistar Belgium")
        CmbProvider.Items.Add("Mobitel Tanzania")
        CmbProvider.Items.Add("Mobtel Srbija")
        CmbProvider.Items.Add("Morris Wireless")
        CmbProvider.Items.Add("Motient")
        CmbProvider.Items.Add("Movistar")
        CmbProvider.Items.Add("Mumbai BPL Mobile")
        CmbProvider.Items.Add("Mumbai Orange")
        CmbProvider.Items.Add("NBTel")
        CmbProvider.Items.Add("Netcom")
        CmbProvider.Items.Add("Nextel ")
        CmbProvider.Items.Add("Nextel - Brazil")
        CmbProvider.Items.Add("Nextel Pagers")
        CmbProvider.Items.Add("NPI Wireless")
        CmbProvider.Items.Add("Ntelos")
        CmbProvider.Items.Add("O2")
        CmbProvider.Items.Add("O2 - United Kingdom")
        CmbProvider.Items.Add("O2 (M-mail)")
        CmbProvider.Items.Add("Omnipoint")
        CmbProvider.Items.Add("One Connect Austria")
        CmbProvider.Items.Add("OnlineBeep")
        CmbProvider.Items.Add("Optus Mobile")
        CmbProvider.Items.Add("Orange")
        CmbProvider.Items.Add("Orange - NL / Dutchtone")
        CmbProvider.Items.Add("Orange Mumbai")
        CmbProvider.Items.Add("Oskar")
        CmbProvider.Items.Add("P & T Luxembourg")
        CmbProvider.Items.Add("Pacific Bell")
        CmbProvider.Items.Add("PageMart")
        CmbProvider.Items.Add("PageMart Advanced /2way")
        CmbProvider.Items.Add("PageMart Canada")
        CmbProvider.Items.Add("PageNet Canada")
        CmbProvider.Items.Add("PageOne NorthWest")
        CmbProvider.Items.Add("PCS One")
        CmbProvider.Items.Add("Pioneer / Enid Cellular")
        CmbProvider.Items.Add("Plus GSM - Poland")
        CmbProvider.Items.Add("Pondicherry BPL Mobile")
        CmbProvider.Items.Add("Powertel")
        CmbProvider.Items.Add("Price Communications")
        CmbProvider.Items.Add("Primco")
        CmbProvider.Items.Add("Primtel")
        CmbProvider.Items.Add("ProPage")
        CmbProvider.Items.Add("Public Service Cellular")
        CmbProvider.Items.Add("Qualcomm")
        CmbProvider.Items.Add("Qwest")
        CmbProvider.Items.Add("RAM Page")
        CmbProvider.Items.Add("Rogers AT&amp;T Wireless")
        CmbProvider.Items.Add("Rogers Canada")
        CmbProvider.Items.Add("Safaricom")
        CmbProvider.Items.Add("Satelindo GSM")
        CmbProvider.Items.Add("Satellink")
        CmbProvider.Items.Add("SBC Ameritech Paging")
        CmbProvider.Items.Add("SCS-900")
        CmbProvider.Items.Add("SFR France")
        CmbProvider.Items.Add("Simple Freedom")
        CmbProvider.Items.Add("Skytel Pagers")
        CmbProvider.Items.Add("Smart Telecom")
        CmbProvider.Items.Add("Southern LINC")
        CmbProvider.Items.Add("Southwestern Bell")
        CmbProvider.Items.Add("Sprint")
        CmbProvider.Items.Add("Sprint PCS")
        CmbProvider.Items.Add("ST Paging")
        CmbProvider.Items.Add("SunCom")
        CmbProvider.Items.Add("Sunrise Mobile")
        CmbProvider.Items.Add("Surewest Communicaitons")
        CmbProvider.Items.Add("Swisscom")
        CmbProvider.Items.Add("Tamil Nadu BPL Mobile")
        CmbProvider.Items.Add("Tele Danmark Mobil - Denmark")
        CmbProvider.Items.Add("Tele2 Latvia")
        CmbProvider.Items.Add("Telefonica Movistar")
        CmbProvider.Items.Add("Telenor")
        CmbProvider.Items.Add("Teletouch")
        CmbProvider.Items.Add("Telia Denmark")
        CmbProvider.Items.Add("Telus")
        CmbProvider.Items.Add("TIM")
        CmbProvider.Items.Add("T-Mobile / Voicestream")
        CmbProvider.Items.Add("T-Mobile Austria")
        CmbProvider.Items.Add("T-Mobile Germany")
        CmbProvider.Items.Add("T-Mobile UK")
        CmbProvider.Items.Add("Triton")
        CmbProvider.Items.Add("TSR Wireless")
        CmbProvider.Items.Add("UMC GSM - Ukraine")
        CmbProvider.Items.Add("Unicel")
        CmbProvider.Items.Add("Uraltel")
        CmbProvider.Items.Add("US Cellular")
        CmbProvider.Items.Add("US West")
        CmbProvider.Items.Add("Uttar Pradesh Escotel")
        CmbProvider.Items.Add("Verizon Pagers")
        CmbProvider.Items.Add("Verizon PCS")
        CmbProvider.Items.Add("Vessotel")
        CmbProvider.Items.Add("Virgin Mobile")
        CmbProvider.Items.Add("Vodafone Italy")
        CmbProvider.Items.Add("Vodafone Japan")
        CmbProvider.Items.Add("Vodafone Spain")
        CmbProvider.Items.Add("Vodafone UK")
        CmbProvider.Items.Add("WebLink Wireless")
        CmbProvider.Items.Add("West Central Wireless")
        CmbProvider.Items.Add("Western Wireless")
        CmbProvider.Items.Add("Wyndtell")

        ' Selection matches by exact string equality, so Form3.str must equal an item character
        ' for character. Some items, such as "Nextel ", end in a space that must match too.
        CmbProvider.SelectedItem = Form3.str
    End Sub


    ''' <summary>
    ''' Rewrites the phone book with the edited entry. Nothing is saved unless both boxes are
    ''' filled, the number is numeric and the file already exists.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Trim makes a box holding only spaces count as empty.
        If (Trim(TxtName.Text) = "" Or Trim(TxtPhone.Text) = "") Then
            MsgBox("Please Complete All Entries")
        Else
            Dim phone As String
            phone = Replace(TxtPhone.Text, "-", "")
            If (IsNumeric(phone)) Then
                Dim str As String
                ' One entry is one line: name, tab, phone, tab, provider. When no provider is
                ' selected, SelectedItem is Nothing and concatenates as an empty string, leaving a
                ' trailing tab.
                str = TxtName.Text & Chr(9) & TxtPhone.Text & Chr(9) & CmbProvider.SelectedItem
                dirpath = System.IO.Directory.GetCurrentDirectory
                Fname = "\MyPhoneBook.sms"
                ' When the file is missing, this branch is skipped, so nothing is written, no
                ' message appears and the form stays open.
                If File.Exists(dirpath & Fname) Then
                    fs = New FileStream(dirpath & Fname, FileMode.Open, FileAccess.ReadWrite)
                    sr = New StreamReader(fs)
                    Dim sw As StreamWriter
                    Dim strin As String
                    ' The old entry is searched for together with the line marker, so that
                    ' removing it also removes its line break.
                    Dim str1 As String = Form3.str1 & "*-*"
                    ' Each CR LF pair becomes the marker "*-*", turning the file into one string.
                    ' For example, "Ann<tab>555<tab>Sprint" CR LF "Bob<tab>123<tab>Boost" CR LF
                    ' becomes "Ann<tab>555<tab>Sprint*-*Bob<tab>123<tab>Boost*-*".
                    strin = Replace(sr.ReadToEnd, Chr(13) & Chr(10), "*-*")
                    ' The search ignores case, but Replace uses its default binary comparison. If
                    ' the original line is found, every exact occurrence of it plus the marker is
                    ' removed. With the example above and Form3.str1 equal to the Ann line, only
                    ' "Bob<tab>123<tab>Boost*-*" remains.
                    If (InStr(strin, str1, CompareMethod.Text) <> 0) Then
                        strin = Replace(strin, str1, "")
                    ElseIf (InStr(strin, str1, CompareMethod.Text) = 0) Then
                        strin = Replace(strin, Form3.str1, "")
                    End If
                    ' The new entry is appended last, followed by a marker. This relies on the
                    ' remaining text ending in a marker; otherwise the new entry joins the
                    ' previous line.
                    strin = strin & str & "*-*"
                    ' Every marker becomes CR LF again. A name or phone that itself contains "*-*"
                    ' would also be split into separate lines here.
                    strin = Replace(strin, "*-*", Chr(13) & Chr(10))
                    ' The reader is closed before its stream, and both are closed before the
                    ' rewrite. While the FileStream is open it holds the file, so CreateText could
                    ' not open it.
                    sr.Close()
                    fs.Close()
                    ' CreateText truncates the existing file, so the whole rebuilt text must be in
                    ' strin before this point.
                    sw = File.CreateText(dirpath & Fname)
                    sw.Write(strin)
                    sw.Close()
                    MsgBox("Entry Edited Successfully.")
                    ' The form closes only after a successful write.
                    Me.Close()

                End If
            Else
                ' An invalid number keeps the form open and moves focus back to the phone box for
                ' correction.
                MsgBox("Please fill the valid Phone Number.")
                TxtPhone.Focus()
            End If
        End If
    End Sub

End Class
End Namespace

' The program's strings, one function each, looked up by number wherever the files need a text.
Namespace Global.App.Resources

''' <summary>
''' Every function in the module takes no arguments, reads and writes no shared state and returns a
''' string literal. Calls may therefore come in any order, from any thread, as often as needed, and
''' each one yields the same text every time. The number is fixed in the function's name, so which
''' text a caller gets is settled when that caller is compiled. There is no index to pass at run
''' time and no bounds check that could fail. Because .NET strings are immutable, nothing a caller
''' does to a returned value can change what later calls return.
''' </summary>
Friend Module StringTable

    ''' <summary>
    ''' GetString0 through GetString138 each return "Picture" followed by their own number, so
    ''' GetString57 returns "Picture57" and GetString138 returns "Picture138". The rule stops at
    ''' GetString139, which returns a different word. No function builds its text from another, so
    ''' changing one of these texts means editing only its own Return line, and callers that expect
    ''' the number in the text will see whatever is written there.
    ''' </summary>
    Friend Function GetString0() As String
        Return "Picture0"
    End Function

    Friend Function GetString1() As String
        Return "Picture1"
    End Function

    Friend Function GetString2() As String
        Return "Picture2"
    End Function

    Friend Function GetString3() As String
        Return "Picture3"
    End Function

    Friend Function GetString4() As String
        Return "Picture4"
    End Function

    Friend Function GetString5() As String
        Return "Picture5"
    End Function

    Friend Function GetString6() As String
        Return "Picture6"
    End Function

    Friend Function GetString7() As String
        Return "Picture7"
    End Function

    Friend Function GetString8() As String
        Return "Picture8"
    End Function

    Friend Function GetString9() As String
        Return "Picture9"
    End Function

    Friend Function GetString10() As String
        Return "Picture10"
    End Function

    Friend Function GetString11() As String
        Return "Picture11"
    End Function

    Friend Function GetString12() As String
        Return "Picture12"
    End Function

    Friend Function GetString13() As String
        Return "Picture13"
    End Function

    Friend Function GetString14() As String
        Return "Picture14"
    End Function

    Friend Function GetString15() As String
        Return "Picture15"
    End Function

    Friend Function GetString16() As String
        Return "Picture16"
    End Function

    Friend Function GetString17() As String
        Return "Picture17"
    End Function

    Friend Function GetString18() As String
        Return "Picture18"
    End Function

    Friend Function GetString19() As String
        Return "Picture19"
    End Function

    Friend Function GetString20() As String
        Return "Picture20"
    End Function

    Friend Function GetString21() As String
        Return "Picture21"
    End Function

    Friend Function GetString22() As String
        Return "Picture22"
    End Function

    Friend Function GetString23() As String
        Return "Picture23"
    End Function

    Friend Function GetString24() As String
        Return "Picture24"
    End Function

    Friend Function GetString25() As String
        Return "Picture25"
    End Function

    Friend Function GetString26() As String
        Return "Picture26"
    End Function

    Friend Function GetString27() As String
        Return "Picture27"
    End Function

    Friend Function GetString28() As String
        Return "Picture28"
    End Function

    Friend Function GetString29() As String
        Return "Picture29"
    End Function

    Friend Function GetString30() As String
        Return "Picture30"
    End Function

    Friend Function GetString31() As String
        Return "Picture31"
    End Function

    Friend Function GetString32() As String
        Return "Picture32"
    End Function

    Friend Function GetString33() As String
        Return "Picture33"
    End Function

    Friend Function GetString34() As String
        Return "Picture34"
    End Function

    Friend Function GetString35() As String
        Return "Picture35"
    End Function

    Friend Function GetString36() As String
        Return "Picture36"
    End Function

    Friend Function GetString37() As String
        Return "Picture37"
    End Function

    Friend Function GetString38() As String
        Return "Picture38"
    End Function

    Friend Function GetString39() As String
        Return "Picture39"
    End Function

    Friend Function GetString40() As String
        Return "Picture40"
    End Function

    Friend Function GetString41() As String
        Return "Picture41"
    End Function

    Friend Function GetString42() As String
        Return "Picture42"
    End Function

    Friend Function GetString43() As String
        Return "Picture43"
    End Function

    Friend Function GetString44() As String
        Return "Picture44"
    End Function

    Friend Function GetString45() As String
        Return "Picture45"
    End Function

    Friend Function GetString46() As String
        Return "Picture46"
    End Function

    Friend Function GetString47() As String
        Return "Picture47"
    End Function

    Friend Function GetString48() As String
        Return "Picture48"
    End Function

    Friend Function GetString49() As String
        Return "Picture49"
    End Function

    Friend Function GetString50() As String
        Return "Picture50"
    End Function

    Friend Function GetString51() As String
        Return "Picture51"
    End Function

    Friend Function GetString52() As String
        Return "Picture52"
    End Function

    Friend Function GetString53() As String
        Return "Picture53"
    End Function

    Friend Function GetString54() As String
        Return "Picture54"
    End Function

    Friend Function GetString55() As String
        Return "Picture55"
    End Function

    Friend Function GetString56() As String
        Return "Picture56"
    End Function

    Friend Function GetString57() As String
        Return "Picture57"
    End Function

    Friend Function GetString58() As String
        Return "Picture58"
    End Function

    Friend Function GetString59() As String
        Return "Picture59"
    End Function

    Friend Function GetString60() As String
        Return "Picture60"
    End Function

    Friend Function GetString61() As String
        Return "Picture61"
    End Function

    Friend Function GetString62() As String
        Return "Picture62"
    End Function

    Friend Function GetString63() As String
        Return "Picture63"
    End Function

    Friend Function GetString64() As String
        Return "Picture64"
    End Function

    Friend Function GetString65() As String
        Return "Picture65"
    End Function

    Friend Function GetString66() As String
        Return "Picture66"
    End Function

    Friend Function GetString67() As String
        Return "Picture67"
    End Function

    Friend Function GetString68() As String
        Return "Picture68"
    End Function

    Friend Function GetString69() As String
        Return "Picture69"
    End Function

    Friend Function GetString70() As String
        Return "Picture70"
    End Function

    Friend Function GetString71() As String
        Return "Picture71"
    End Function

    Friend Function GetString72() As String
        Return "Picture72"
    End Function

    Friend Function GetString73() As String
        Return "Picture73"
    End Function

    Friend Function GetString74() As String
        Return "Picture74"
    End Function

    Friend Function GetString75() As String
        Return "Picture75"
    End Function

    Friend Function GetString76() As String
        Return "Picture76"
    End Function

    Friend Function GetString77() As String
        Return "Picture77"
    End Function

    Friend Function GetString78() As String
        Return "Picture78"
    End Function

    Friend Function GetString79() As String
        Return "Picture79"
    End Function

    Friend Function GetString80() As String
        Return "Picture80"
    End Function

    Friend Function GetString81() As String
        Return "Picture81"
    End Function

    Friend Function GetString82() As String
        Return "Picture82"
    End Function

    Friend Function GetString83() As String
        Return "Picture83"
    End Function

    Friend Function GetString84() As String
        Return "Picture84"
    End Function

    Friend Function GetString85() As String
        Return "Picture85"
    End Function

    Friend Function GetString86() As String
        Return "Picture86"
    End Function

    Friend Function GetString87() As String
        Return "Picture87"
    End Function

    Friend Function GetString88() As String
        Return "Picture88"
    End Function

    Friend Function GetString89() As String
        Return "Picture89"
    End Function

    Friend Function GetString90() As String
        Return "Picture90"
    End Function

    Friend Function GetString91() As String
        Return "Picture91"
    End Function

    Friend Function GetString92() As String
        Return "Picture92"
    End Function

    Friend Function GetString93() As String
        Return "Picture93"
    End Function

    Friend Function GetString94() As String
        Return "Picture94"
    End Function

    Friend Function GetString95() As String
        Return "Picture95"
    End Function

    Friend Function GetString96() As String
        Return "Picture96"
    End Function

    Friend Function GetString97() As String
        Return "Picture97"
    End Function

    Friend Function GetString98() As String
        Return "Picture98"
    End Function

    Friend Function GetString99() As String
        Return "Picture99"
    End Function

    Friend Function GetString100() As String
        Return "Picture100"
    End Function

    Friend Function GetString101() As String
        Return "Picture101"
    End Function

    Friend Function GetString102() As String
        Return "Picture102"
    End Function

    Friend Function GetString103() As String
        Return "Picture103"
    End Function

    Friend Function GetString104() As String
        Return "Picture104"
    End Function

    Friend Function GetString105() As String
        Return "Picture105"
    End Function

    Friend Function GetString106() As String
        Return "Picture106"
    End Function

    Friend Function GetString107() As String
        Return "Picture107"
    End Function

    Friend Function GetString108() As String
        Return "Picture108"
    End Function

    Friend Function GetString109() As String
        Return "Picture109"
    End Function

    Friend Function GetString110() As String
        Return "Picture110"
    End Function

    Friend Function GetString111() As String
        Return "Picture111"
    End Function

    Friend Function GetString112() As String
        Return "Picture112"
    End Function

    Friend Function GetString113() As String
        Return "Picture113"
    End Function

    Friend Function GetString114() As String
        Return "Picture114"
    End Function

    Friend Function GetString115() As String
        Return "Picture115"
    End Function

    Friend Function GetString116() As String
        Return "Picture116"
    End Function

    Friend Function GetString117() As String
        Return "Picture117"
    End Function

    Friend Function GetString118() As String
        Return "Picture118"
    End Function

    Friend Function GetString119() As String
        Return "Picture119"
    End Function

    Friend Function GetString120() As String
        Return "Picture120"
    End Function

    Friend Function GetString121() As String
        Return "Picture121"
    End Function

    Friend Function GetString122() As String
        Return "Picture122"
    End Function

    Friend Function GetString123() As String
        Return "Picture123"
    End Function

    Friend Function GetString124() As String
        Return "Picture124"
    End Function

    Friend Function GetString125() As String
        Return "Picture125"
    End Function

    Friend Function GetString126() As String
        Return "Picture126"
    End Function

    Friend Function GetString127() As String
        Return "Picture127"
    End Function

    Friend Function GetString128() As String
        Return "Picture128"
    End Function

    Friend Function GetString129() As String
        Return "Picture129"
    End Function

    Friend Function GetString130() As String
        Return "Picture130"
    End Function

    Friend Function GetString131() As String
        Return "Picture131"
    End Function

    Friend Function GetString132() As String
        Return "Picture132"
    End Function

    Friend Function GetString133() As String
        Return "Picture133"
    End Function

    Friend Function GetString134() As String
        Return "Picture134"
    End Function

    Friend Function GetString135() As String
        Return "Picture135"
    End Function

    Friend Function GetString136() As String
        Return "Picture136"
    End Function

    Friend Function GetString137() As String
        Return "Picture137"
    End Function

    Friend Function GetString138() As String
        Return "Picture138"
    End Function

    ''' <summary>
    ''' The same word opens the file name returned by GetString335, but the two are separate
    ''' literals. Editing this one leaves that file name as it is, and the reverse is also true.
    ''' </summary>
    Friend Function GetString139() As String
        Return "AppCountdown"
    End Function

    Friend Function GetString140() As String
        Return "Layouts"
    End Function

    ''' <summary>
    ''' The value starts with a dot, the same form Path.GetExtension gives.
    ''' Path.GetExtension("main.layout") returns text that is ordinally equal to this value. An
    ''' ordinal comparison with "Layout" from GetString142 would fail, because the first letter
    ''' differs in case and there is no dot.
    ''' </summary>
    Friend Function GetString141() As String
        Return ".layout"
    End Function

    Friend Function GetString142() As String
        Return "Layout"
    End Function

    ''' <summary>
    ''' GetString143 through GetString148 return lower-case words, while GetString142 and
    ''' GetString149 start with a capital. Case is part of each value, so a case-sensitive lookup,
    ''' such as a JSON property name or an XML element name, would not match "Width" against
    ''' "width".
    ''' </summary>
    Friend Function GetString143() As String
        Return "name"
    End Function

    Friend Function GetString144() As String
        Return "width"
    End Function

    Friend Function GetString145() As String
        Return "height"
    End Function

    Friend Function GetString146() As String
        Return "color"
    End Function

    Friend Function GetString147() As String
        Return "x"
    End Function

    Friend Function GetString148() As String
        Return "y"
    End Function

    Friend Function GetString149() As String
        Return "Cell"
    End Function

    Friend Function GetString150() As String
        Return "A layout with this name already exists. Overwrite it?"
    End Function

    Friend Function GetString151() As String
        Return "Overwrite layout"
    End Function

    Friend Function GetString152() As String
        Return "#"
    End Function

    Friend Function GetString153() As String
        Return ""
    End Function

    Friend Function GetString154() As String
        Return "Countdown"
    End Function

    ''' <summary>
    ''' From GetString155 to GetString172, odd-numbered functions return six lower-case hexadecimal
    ''' digits and even-numbered ones return an English colour name. GetString173 then returns a
    ''' name with no digits before it. Lower-case digits parse the same as upper-case in base 16, so
    ''' Convert.ToInt32("ffffff", 16) gives 16777215. Leading zeros count toward the six characters:
    ''' "000000" and "0000ff" are both six long, though as numbers they are 0 and 255.
    ''' </summary>
    Friend Function GetString155() As String
        Return "ff0000"
    End Function

    Friend Function GetString156() As String
        Return "Red"
    End Function

    Friend Function GetString157() As String
        Return "00ff00"
    End Function

    Friend Function GetString158() As String
        Return "Lime"
    End Function

    Friend Function GetString159() As String
        Return "0000ff"
    End Function

    Friend Function GetString160() As String
        Return "Blue"
    End Function

    Friend Function GetString161() As String
        Return "ffff00"
    End Function

    Friend Function GetString162() As String
        Return "Yellow"
    End Function

    Friend Function GetString163() As String
        Return "ffffff"
    End Function

    Friend Function GetString164() As String
        Return "White"
    End Function

    Friend Function GetString165() As String
        Return "000000"
    End Function

    Friend Function GetString166() As String
        Return "Black"
    End Function

    Friend Function GetString167() As String
        Return "ffa500"
    End Function

    Friend Function GetString168() As String
        Return "Orange"
    End Function

    Friend Function GetString169() As String
        Return "00ffff"
    End Function

    Friend Function GetString170() As String
        Return "Cyan"
    End Function

    Friend Function GetString171() As String
        Return "ff00ff"
    End Function

    Friend Function GetString172() As String
        Return "Magenta"
    End Function

    Friend Function GetString173() As String
        Return "Transparent"
    End Function

    ''' <summary>
    ''' The value ends with a space, so appending a number gives a spaced label without a separate
    ''' separator: "Colour " &amp; 3 yields "Colour 3". Trimming this literal would turn that into
    ''' "Colour3".
    ''' </summary>
    Friend Function GetString174() As String
        Return "Colour "
    End Function

    Friend Function GetString175() As String
        Return "Connected"
    End Function

    Friend Function GetString176() As String
        Return "Not connected"
    End Function

    Friend Function GetString177() As String
        Return "@"
    End Function

    Friend Function GetString178() As String
        Return ";"
    End Function

    Friend Function GetString179() As String
        Return "Countdown display"
    End Function

    ''' <summary>
    ''' The numbering jumps here from 179 to 187 and keeps skipping further down. The number in a
    ''' name is only part of an identifier, so callers must use an exact existing name, and a new
    ''' text needs a name that is not yet taken. This value and the ones from GetString188, 205,
    ''' 211, 289, 391 and 393 have the same shape as the Name values that designer code assigns,
    ''' like "ValueTextBox" in EditForm's InitializeComponent.
    ''' </summary>
    Friend Function GetString187() As String
        Return "Label1"
    End Function

    Friend Function GetString188() As String
        Return "Label2"
    End Function

    ''' <summary>
    ''' The value has the form of the resource key that the Windows Forms designer uses for a form's
    ''' icon in a .resx file, as read through ComponentResourceManager.GetObject. As a key, it must
    ''' match character for character.
    ''' </summary>
    Friend Function GetString191() As String
        Return "$this.Icon"
    End Function

    ''' <summary>
    ''' PortForm's Load handler passes this value to My.Application.ChangeUICulture, so every time
    ''' that form loads, the thread's UI culture becomes this culture name. ResourceManager lookups
    ''' that follow then choose resources for that culture. The texts in this module are literals,
    ''' so they stay the same whatever culture is set. A name the runtime does not recognise would
    ''' make ChangeUICulture throw a CultureNotFoundException inside the handler.
    ''' </summary>
    Friend Function GetString194() As String
        Return "fr-FR"
    End Function

    Friend Function GetString197() As String
        Return "Arial"
    End Function

    Friend Function GetString205() As String
        Return "PictureBox1"
    End Function

    Friend Function GetString211() As String
        Return "PictureBox4"
    End Function

    Friend Function GetString289() As String
        Return "Button1"
    End Function

    ''' <summary>
    ''' The leading slash is part of the text. Plain concatenation such as folder &amp; this value
    ''' adds exactly one separator. Path.Combine, however, treats a second argument that starts with
    ''' a slash as rooted and returns it unchanged, dropping the folder.
    ''' </summary>
    Friend Function GetString335() As String
        Return "/AppCountdown.settings.xml"
    End Function

    Friend Function GetString336() As String
        Return "CountdownSettings"
    End Function

    Friend Function GetString337() As String
        Return "CountX"
    End Function

    Friend Function GetString338() As String
        Return "CountY"
    End Function

    Friend Function GetString339() As String
        Return "MainValue"
    End Function

    Friend Function GetString340() As String
        Return "Step1"
    End Function

    ''' <summary>
    ''' GetString341 to GetString350 mix digit texts with words. The digits are strings, so
    ''' comparing one with an Integer needs a conversion such as CInt("4"). Ordinal text order
    ''' matches numeric order only while every value is a single digit: "10" would sort before "4".
    ''' </summary>
    Friend Function GetString341() As String
        Return "1"
    End Function

    Friend Function GetString342() As String
        Return "Single"
    End Function

    Friend Function GetString343() As String
        Return "2"
    End Function

    Friend Function GetString344() As String
        Return "Double"
    End Function

    Friend Function GetString345() As String
        Return "3"
    End Function

    Friend Function GetString346() As String
        Return "Multiple"
    End Function

    Friend Function GetString347() As String
        Return "4"
    End Function

    Friend Function GetString348() As String
        Return "5"
    End Function

    Friend Function GetString349() As String
        Return "6"
    End Function

    Friend Function GetString350() As String
        Return "7"
    End Function

    Friend Function GetString351() As String
        Return "Caption"
    End Function

    Friend Function GetString352() As String
        Return "Value"
    End Function

    Friend Function GetString353() As String
        Return "Triple"
    End Function

    Friend Function GetString354() As String
        Return "LAYOUT"
    End Function

    Friend Function GetString355() As String
        Return "The command could not be sent."
    End Function

    Friend Function GetString356() As String
        Return "Send"
    End Function

    Friend Function GetString357() As String
        Return "Countdown client settings"
    End Function

    ''' <summary>
    ''' Returns the same text as GetString339, and GetString359 likewise matches GetString340. They
    ''' are separate literals, so editing one pair member leaves the other as it was, and the two
    ''' only compare equal while both are written the same.
    ''' </summary>
    Friend Function GetString358() As String
        Return "MainValue"
    End Function

    ''' <summary>
    ''' GetString359 through GetString372 return "Step" followed by the function number minus 358.
    ''' For example, 359 - 358 = 1 gives "Step1" and 372 - 358 = 14 gives "Step14". There is no
    ''' space before the digits, unlike the "Line" and "Choice" texts further down.
    ''' </summary>
    Friend Function GetString359() As String
        Return "Step1"
    End Function

    Friend Function GetString360() As String
        Return "Step2"
    End Function

    Friend Function GetString361() As String
        Return "Step3"
    End Function

    Friend Function GetString362() As String
        Return "Step4"
    End Function

    Friend Function GetString363() As String
        Return "Step5"
    End Function

    Friend Function GetString364() As String
        Return "Step6"
    End Function

    Friend Function GetString365() As String
        Return "Step7"
    End Function

    Friend Function GetString366() As String
        Return "Step8"
    End Function

    Friend Function GetString367() As String
        Return "Step9"
    End Function

    Friend Function GetString368() As String
        Return "Step10"
    End Function

    Friend Function GetString369() As String
        Return "Step11"
    End Function

    Friend Function GetString370() As String
        Return "Step12"
    End Function

    Friend Function GetString371() As String
        Return "Step13"
    End Function

    Friend Function GetString372() As String
        Return "Step14"
    End Function

    ''' <summary>
    ''' GetString373 through GetString379 return "Item" followed by the function number minus 372,
    ''' so GetString376 returns "Item4". Again, no space comes before the digit.
    ''' </summary>
    Friend Function GetString373() As String
        Return "Item1"
    End Function

    Friend Function GetString374() As String
        Return "Item2"
    End Function

    Friend Function GetString375() As String
        Return "Item3"
    End Function

    Friend Function GetString376() As String
        Return "Item4"
    End Function

    Friend Function GetString377() As String
        Return "Item5"
    End Function

    Friend Function GetString378() As String
        Return "Item6"
    End Function

    Friend Function GetString379() As String
        Return "Item7"
    End Function

    Friend Function GetString380() As String
        Return "The settings have been saved."
    End Function

    Friend Function GetString381() As String
        Return "The round must last longer than its run past zero."
    End Function

    Friend Function GetString382() As String
        Return "Countdown round"
    End Function

    Friend Function GetString383() As String
        Return "0"
    End Function

    Friend Function GetString391() As String
        Return "Label4"
    End Function

    Friend Function GetString393() As String
        Return "Label3"
    End Function

    Friend Function GetString501() As String
        Return "--"
    End Function

    ''' <summary>
    ''' The value is eight characters long, the same length as any time written with the HH:mm:ss
    ''' pattern of GetString689, such as "14:05:09". Text swapped between the two keeps the same
    ''' width. GetString686 returns an identical literal.
    ''' </summary>
    Friend Function GetString503() As String
        Return "--:--:--"
    End Function

    Friend Function GetString554() As String
        Return "Line 1"
    End Function

    Friend Function GetString555() As String
        Return "Line 2"
    End Function

    Friend Function GetString556() As String
        Return "Line 3"
    End Function

    Friend Function GetString557() As String
        Return "Line 4"
    End Function

    Friend Function GetString558() As String
        Return "Line 5"
    End Function

    Friend Function GetString559() As String
        Return "Line 6"
    End Function

    Friend Function GetString560() As String
        Return "Line 7"
    End Function

    Friend Function GetString561() As String
        Return "Line 8"
    End Function

    Friend Function GetString562() As String
        Return "8"
    End Function

    Friend Function GetString563() As String
        Return "Line 10"
    End Function

    Friend Function GetString565() As String
        Return "Line 12"
    End Function

    Friend Function GetString567() As String
        Return "Line 14"
    End Function

    Friend Function GetString569() As String
        Return "Line 16"
    End Function

    Friend Function GetString571() As String
        Return "Line 18"
    End Function

    Friend Function GetString573() As String
        Return "Line 20"
    End Function

    Friend Function GetString575() As String
        Return "Line 22"
    End Function

    Friend Function GetString577() As String
        Return "Line 24"
    End Function

    Friend Function GetString579() As String
        Return "Line 26"
    End Function

    Friend Function GetString581() As String
        Return "Line 28"
    End Function

    Friend Function GetString583() As String
        Return "Line 30"
    End Function

    Friend Function GetString585() As String
        Return "Line 32"
    End Function

    Friend Function GetString598() As String
        Return "Mode"
    End Function

    Friend Function GetString599() As String
        Return "Offset"
    End Function

    Friend Function GetString600() As String
        Return "Line"
    End Function

    Friend Function GetString601() As String
        Return "ComboBoxMode"
    End Function

    Friend Function GetString602() As String
        Return "Serial number"
    End Function

    Friend Function GetString603() As String
        Return "LabelSn"
    End Function

    Friend Function GetString604() As String
        Return "SN0001"
    End Function

    Friend Function GetString605() As String
        Return "Panel1"
    End Function

    ''' <summary>
    ''' GetString606 through GetString611 return "Line " followed by a single upper-case letter from
    ''' A to F in order. These texts share their first five characters with the numbered "Line"
    ''' texts, so a test on the prefix alone cannot tell the two sets apart.
    ''' </summary>
    Friend Function GetString606() As String
        Return "Line A"
    End Function

    Friend Function GetString607() As String
        Return "Line B"
    End Function

    Friend Function GetString608() As String
        Return "Line C"
    End Function

    Friend Function GetString609() As String
        Return "Line D"
    End Function

    Friend Function GetString610() As String
        Return "Line E"
    End Function

    Friend Function GetString611() As String
        Return "Line F"
    End Function

    Friend Function GetString612() As String
        Return "ComboBoxLine"
    End Function

    Friend Function GetString613() As String
        Return "ComboBoxOffset"
    End Function

    Friend Function GetString614() As String
        Return "PictureBoxOffset"
    End Function

    ''' <summary>
    ''' Returns the same text as GetString356, and GetString633 likewise matches GetString352. Each
    ''' is its own literal, so changing the wording in one place does not change the other.
    ''' </summary>
    Friend Function GetString615() As String
        Return "Send"
    End Function

    Friend Function GetString616() As String
        Return "ProgressBar1"
    End Function

    Friend Function GetString617() As String
        Return "SelectionForm"
    End Function

    Friend Function GetString618() As String
        Return "Selection"
    End Function

    ''' <summary>
    ''' From GetString619 to GetString632 the functions come in pairs: GetString(617 + 2k) returns
    ''' "Mode k" and GetString(618 + 2k) returns the digit k alone. For k = 1 that is GetString619
    ''' "Mode 1" and GetString620 "1". For k = 7 it is GetString631 "Mode 7" and GetString632 "7".
    ''' GetString668 also returns "Mode 8", outside this run.
    ''' </summary>
    Friend Function GetString619() As String
        Return "Mode 1"
    End Function

    Friend Function GetString620() As String
        Return "1"
    End Function

    Friend Function GetString621() As String
        Return "Mode 2"
    End Function

    Friend Function GetString622() As String
        Return "2"
    End Function

    Friend Function GetString623() As String
        Return "Mode 3"
    End Function

    Friend Function GetString624() As String
        Return "3"
    End Function

    Friend Function GetString625() As String
        Return "Mode 4"
    End Function

    Friend Function GetString626() As String
        Return "4"
    End Function

    Friend Function GetString627() As String
        Return "Mode 5"
    End Function

    Friend Function GetString628() As String
        Return "5"
    End Function

    Friend Function GetString629() As String
        Return "Mode 6"
    End Function

    Friend Function GetString630() As String
        Return "6"
    End Function

    Friend Function GetString631() As String
        Return "Mode 7"
    End Function

    Friend Function GetString632() As String
        Return "7"
    End Function

    Friend Function GetString633() As String
        Return "Value"
    End Function

    ''' <summary>
    ''' For GetString634 through GetString678, the text is "Choice " followed by the function number
    ''' minus 633. For example, 634 gives "Choice 1", 654 gives "Choice 21" and 678 gives "Choice
    ''' 45". GetString655 and GetString668 are the two exceptions, returning "8" and "Mode 8".
    ''' </summary>
    Friend Function GetString634() As String
        Return "Choice 1"
    End Function

    Friend Function GetString635() As String
        Return "Choice 2"
    End Function

    Friend Function GetString636() As String
        Return "Choice 3"
    End Function

    Friend Function GetString637() As String
        Return "Choice 4"
    End Function

    Friend Function GetString638() As String
        Return "Choice 5"
    End Function

    Friend Function GetString639() As String
        Return "Choice 6"
    End Function

    Friend Function GetString640() As String
        Return "Choice 7"
    End Function

    Friend Function GetString641() As String
        Return "Choice 8"
    End Function

    Friend Function GetString642() As String
        Return "Choice 9"
    End Function

    Friend Function GetString643() As String
        Return "Choice 10"
    End Function

    Friend Function GetString644() As String
        Return "Choice 11"
    End Function

    Friend Function GetString645() As String
        Return "Choice 12"
    End Function

    Friend Function GetString646() As String
        Return "Choice 13"
    End Function

    Friend Function GetString647() As String
        Return "Choice 14"
    End Function

    Friend Function GetString648() As String
        Return "Choice 15"
    End Function

    Friend Function GetString649() As String
        Return "Choice 16"
    End Function

    Friend Function GetString650() As String
        Return "Choice 17"
    End Function

    Friend Function GetString651() As String
        Return "Choice 18"
    End Function

    Friend Function GetString652() As String
        Return "Choice 19"
    End Function

    Friend Function GetString653() As String
        Return "Choice 20"
    End Function

    Friend Function GetString654() As String
        Return "Choice 21"
    End Function

    Friend Function GetString655() As String
        Return "8"
    End Function

    Friend Function GetString656() As String
        Return "Choice 23"
    End Function

    Friend Function GetString657() As String
        Return "Choice 24"
    End Function

    Friend Function GetString658() As String
        Return "Choice 25"
    End Function

    Friend Function GetString659() As String
        Return "Choice 26"
    End Function

    Friend Function GetString660() As String
        Return "Choice 27"
    End Function

    Friend Function GetString661() As String
        Return "Choice 28"
    End Function

    Friend Function GetString662() As String
        Return "Choice 29"
    End Function

    Friend Function GetString663() As String
        Return "Choice 30"
    End Function

    Friend Function GetString664() As String
        Return "Choice 31"
    End Function

    Friend Function GetString665() As String
        Return "Choice 32"
    End Function

    Friend Function GetString666() As String
        Return "Choice 33"
    End Function

    Friend Function GetString667() As String
        Return "Choice 34"
    End Function

    Friend Function GetString668() As String
        Return "Mode 8"
    End Function

    Friend Function GetString669() As String
        Return "Choice 36"
    End Function

    Friend Function GetString670() As String
        Return "Choice 37"
    End Function

    Friend Function GetString671() As String
        Return "Choice 38"
    End Function

    Friend Function GetString672() As String
        Return "Choice 39"
    End Function

    Friend Function GetString673() As String
        Return "Choice 40"
    End Function

    Friend Function GetString674() As String
        Return "Choice 41"
    End Function

    Friend Function GetString675() As String
        Return "Choice 42"
    End Function

    Friend Function GetString676() As String
        Return "Choice 43"
    End Function

    Friend Function GetString677() As String
        Return "Choice 44"
    End Function

    Friend Function GetString678() As String
        Return "Choice 45"
    End Function

    Friend Function GetString685() As String
        Return "Searching for the display device"
    End Function

    Friend Function GetString686() As String
        Return "--:--:--"
    End Function

    Friend Function GetString687() As String
        Return "Length"
    End Function

    ''' <summary>
    ''' The value is four characters long, the same length as text written with the ss.f pattern of
    ''' GetString691, such as "07.3".
    ''' </summary>
    Friend Function GetString688() As String
        Return "--.-"
    End Function

    ''' <summary>
    ''' In .NET custom date and time format syntax, this pattern gives 24-hour time with two digits
    ''' per field. A time of 5 seconds past 2:05 in the afternoon is written as 14:05:05. Lower-case
    ''' hh would write 02 instead. GetString699 returns the same literal.
    ''' </summary>
    Friend Function GetString689() As String
        Return "HH:mm:ss"
    End Function

    Friend Function GetString690() As String
        Return "NO DEVICE"
    End Function

    ''' <summary>
    ''' In .NET custom date and time format syntax, ss writes the seconds of the minute with a
    ''' leading zero, and f adds the tenths digit. A time 7.34 seconds past the minute is written as
    ''' "07.3", so the result is always four characters.
    ''' </summary>
    Friend Function GetString691() As String
        Return "ss.f"
    End Function

    ''' <summary>
    ''' As a format pattern, this writes only the seconds of the minute, as two digits from 00 to
    ''' 59. A time 7 seconds past the minute gives "07".
    ''' </summary>
    Friend Function GetString692() As String
        Return "ss"
    End Function

    ''' <summary>
    ''' This path and the one from GetString694 are relative. File APIs resolve a relative path
    ''' against the process's current directory, not against the folder of the executable, so the
    ''' file is found only while that directory holds a Sounds folder. Windows file APIs accept the
    ''' forward slash as a separator.
    ''' </summary>
    Friend Function GetString693() As String
        Return "Sounds/bell_low.wav"
    End Function

    Friend Function GetString694() As String
        Return "Sounds/bell_high.wav"
    End Function

    Friend Function GetString695() As String
        Return "["
    End Function

    ''' <summary>
    ''' As a .NET standard numeric format, X8 writes an integer in upper-case hexadecimal, padded to
    ''' at least eight digits. For example, 255 gives "000000FF". An Integer of -1 gives "FFFFFFFF",
    ''' because its two's-complement bits are shown.
    ''' </summary>
    Friend Function GetString696() As String
        Return "X8"
    End Function

    Friend Function GetString697() As String
        Return "]"
    End Function

    Friend Function GetString698() As String
        Return "CLEAR"
    End Function

    Friend Function GetString699() As String
        Return "HH:mm:ss"
    End Function

    Friend Function GetString703() As String
        Return "PRN"
    End Function

    Friend Function GetString708() As String
        Return "MODE"
    End Function

    Friend Function GetString709() As String
        Return "/"
    End Function

    Friend Function GetString710() As String
        Return "OFFSET"
    End Function

    Friend Function GetString711() As String
        Return "LINE"
    End Function

    Friend Function GetString712() As String
        Return "No display device was found on the network."
    End Function

    Friend Function GetString713() As String
        Return "Device search"
    End Function

End Module

End Namespace

Imports ZenneNor.modMain
''' <summary>
''' Checks licence state on start-up, shows a product ID derived from the machine name, validates
''' typed product keys and writes a contact-details registration file. On load, LoadAddress refills
''' the contact fields from the registry, and Expire_Date then decodes the stored keys and sets
''' ValidCopy. After that, form1_Load builds the shared paths in modMain and disables the tool menus
''' when ValidCopy is False. cmdRegister_Click checks a key against the same machine-name characters
''' Expire_Date uses, stores it in four registry values and re-enables the menus. Expire_Date must
''' run before the menu check, because ValidCopy keeps its default of False until it does.
''' </summary>
Public Class form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Set only by Expire_Date; form1_Load reads it right afterwards to decide whether the tool
    ''' menus stay enabled.
    ''' </summary>
    Private ValidCopy As Boolean
    Private TrialCopy As Boolean
    ''' <summary>
    ''' Shared scratch text for Expire_Date; it holds the "Mon d,yyyy" string built from key digits
    ''' and, later, today's date.
    ''' </summary>
    Private DateVar As String
    ''' <summary>
    ''' Computed once in form1_Load and printed into the registration file by cmdRegFile_Click.
    ''' </summary>
    Private ProdID As Double

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim Generate_Bat As New frmBatch
        Generate_Bat.Show()
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Dim frmWebInterface As New frmWeb
        frmWebInterface.Show()
    End Sub

    ''' <summary>
    ''' Expire_Date is called before RootDirectory and LogFilePath are set, so it must not depend on
    ''' those paths.
    ''' </summary>
    Private Sub form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Code1, Code2, Code3, ID As String

        LoadAddress()
        Expire_Date()
        ' Prog_folder is passed as a numeric special-folder id; the resulting folder is the base
        ' for every path built below.
        Prog_folder = 38
        Prog_folder = Environment.GetFolderPath(Prog_folder)
        RootDirectory = Prog_folder & "\Dorvitia Stream\ZenneNor"
        LogFilePath = RootDirectory & "\Log\ZenneNor.log"
        FS_Settings_XML = RootDirectory & "\SetFiles\Settings_XML.xml"
        XML_ListOfValues = RootDirectory & "\SetFiles\ListOfValues.xml"
        FileSettings = RootDirectory & "\SetFiles\DorvitiaSet.fss"

        ID = Environment.MachineName().ToString()
        ' Takes the last, second-last and third-last characters of the machine name; Mid needs a
        ' start of at least 1, so this assumes a name of three or more characters.
        Code1 = Mid$(ID, Len(ID), 1)
        Code2 = Mid$(ID, Len(ID) - 1, 1)
        Code3 = Mid$(ID, Len(ID) - 2, 1)

        ' Joins the three ASCII codes twice and multiplies by 13; for a name ending "ABC" the
        ' codes are 67, 66, 65, giving 676665676665 × 13 = 8796653796645.
        ProdID = CDbl(Asc(Code1) & Asc(Code2) & Asc(Code3) & Asc(Code1) & Asc(Code2) & Asc(Code3)) * 13
        txtProdID.Text = ProdID

        ' ValidCopy is still False if Expire_Date exited early or hit an exception, so those paths
        ' also leave the menus disabled.
        If ValidCopy = False Then
            MenuItem4.Enabled = False
            MenuItem5.Enabled = False
            MenuItem7.Enabled = False
            MenuItem11.Enabled = False
            MenuItem12.Enabled = False
        End If
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Application.Exit()
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Dim ex As Exception
        Try
            Shell("NOTEPAD.EXE " & LogFilePath, AppWinStyle.NormalFocus)
        Catch ex
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Focus moves on after four characters (six in txtCode5), matching the lengths
    ''' cmdRegister_Click requires; every edit clears the previous error message.
    ''' </summary>
    Private Sub txtCode1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode1.TextChanged
        If Len(txtCode1.Text) = 4 Then
            txtCode2.Focus()
        End If
        lblComment.Text = ""
    End Sub

    Private Sub txtCode2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode2.TextChanged
        lblComment.Text = ""
        If Len(txtCode2.Text) = 4 Then
            txtCode3.Focus()
        End If
        lblComment.Text = ""
    End Sub

    Private Sub txtCode3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode3.TextChanged
        lblComment.Text = ""
        If Len(txtCode3.Text) = 4 Then
            txtCode4.Focus()
        End If
        lblComment.Text = ""
    End Sub

    Private Sub txtCode4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode4.TextChanged
        lblComment.Text = ""
        If Len(txtCode4.Text) = 4 Then
            txtCode5.Focus()
        End If
    End Sub
    Private Sub txtCode5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode5.TextChanged
        lblComment.Text = ""
        If Len(txtCode5.Text) = 6 Then
            cmdRegister.Focus()
        End If
        lblComment.Text = ""
    End Sub

    ''' <summary>
    ''' Validates the name, company and key, then stores the key and re-enables the menus; each
    ''' failed check sets lblComment and leaves the registry untouched.
    ''' </summary>
    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        Dim Code1, Code2, Code3, ID, CheckFile, CheckKey As String

        Dim ex As Exception


        Try
            CheckFile = RootDirectory & "\Bin\ResAddress.ini"

            ID = Environment.MachineName().ToString()
            Code1 = Mid$(ID, Len(ID), 1)
            Code2 = Mid$(ID, Len(ID) - 1, 1)
            Code3 = Mid$(ID, Len(ID) - 2, 1)

            If Len(Trim(txtUser.Text)) = 0 Then
                lblComment.Text = "Name field can not be blank"
                txtUser.Focus()
                Exit Sub
            End If

            If Len(Trim(txtOrg.Text)) = 0 Then
                lblComment.Text = "Company field can not be blank"
                txtOrg.Focus()
                Exit Sub
            End If

            ' All five boxes must be numeric after trimming, four digits each in the first four
            ' and six digits in txtCode5; txtCode5 is checked here but takes no part in the key
            ' value below.
            If (Len(Trim(txtCode1.Text)) <> 4) Or (IsNumeric(Trim(txtCode1.Text)) = False) Or (Len(Trim(txtCode2.Text)) <> 4) Or (IsNumeric(Trim(txtCode2.Text)) = False) Or (Len(Trim(txtCode3.Text)) <> 4) Or (IsNumeric(Trim(txtCode3.Text)) = False) Or (Len(Trim(txtCode4.Text)) <> 4) Or (IsNumeric(Trim(txtCode4.Text)) = False) Or (Len(Trim(txtCode5.Text)) <> 6) Or (IsNumeric(Trim(txtCode5.Text)) = False) Then
                lblComment.Text = "Product Key is not valid"
                txtCode1.Focus()
                Exit Sub
            End If

            ' Only the first sixteen digits form the key.
            CheckKey = Trim(txtCode1.Text) & Trim(txtCode2.Text) & Trim(txtCode3.Text) & Trim(txtCode4.Text)
            ' Dividing by 12 gives a Double, which is stored back as text, so the character
            ' positions tested next refer to that quotient's digits.
            CheckKey = CLng(CheckKey) / 12
            ' Digits 3–4, 7–8 and 11–12 of the quotient must equal the ASCII codes of the machine
            ' name's last, second-last and third-last characters, the same test Expire_Date
            ' applies to the stored value.
            If (Mid(CheckKey, 3, 2) <> CStr(Asc(Code1))) Or (Mid(CheckKey, 7, 2) <> CStr(Asc(Code2))) Or (Mid(CheckKey, 11, 2) <> CStr(Asc(Code3))) Then
                lblComment.Text = "Product Registration is not valid."
                Exit Sub
            End If

            ' Each value is the quotient rounded by CLng and multiplied by 13; Expire_Date only
            ' decodes a stored value whose length is exactly 16 digits.
            SaveSetting("Dorvitia Stream", "Startup", "EnterKey2", Trim(CLng(CheckKey) * 13))
            SaveSetting("Dorvitia Stream", "Startup", "SecondKey2", Trim(CLng(CheckKey) * 13))
            SaveSetting("VB_Winset", "Setup", "Value3", Trim(CLng(CheckKey) * 13))
            SaveSetting("VB_Winset", "Setup", "Value4", Trim(CLng(CheckKey) * 13))
            SaveSetting("Dorvitia Stream", "Startup", "User", txtUser.Text)
            SaveSetting("Dorvitia Stream", "Startup", "Organization", txtOrg.Text)

            ' Text from the thirteenth character onward must be exactly "888" for the server
            ' licence to be recorded; any other tail still passes registration, but the status
            ' text is left unchanged.
            If Mid(Trim(CheckKey), 13) = "888" Then
                SaveSetting("Dorvitia Stream", "Startup", "Licenses", "Server License")
                txtStatus.Text = "REGISTERED"
                lblStatusTxt.Text = "The registration code has been accepted"
            End If

            ' The menus are enabled for any key that passed the machine check, whatever its tail.
            MenuItem4.Enabled = True
            MenuItem5.Enabled = True
            MenuItem7.Enabled = True
            MenuItem11.Enabled = True
            MenuItem12.Enabled = True

            ' File number 12 is opened in Output mode, so an existing file is overwritten; Encript
            ' comes from modMain.
            FileOpen(12, CheckFile, OpenMode.Output)
            PrintLine(12, Encript(Trim(CLng(CheckKey) * 13)))
            FileClose(12)

        Catch ex
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub txtUser_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUser.TextChanged
        lblComment.Text = ""
    End Sub

    Private Sub txtOrg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOrg.TextChanged
        lblComment.Text = ""
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
    ''' <summary>
    ''' Decodes the Value3/Value4 registry entries into licence state; the status text, lblStatusTxt
    ''' and ValidCopy are its outputs, and it may rewrite the registry on first run or during a
    ''' trial.
    ''' </summary>
    Sub Expire_Date()

        Dim Value1 As String
        Dim Value2 As String
        Dim Days As Long
        Dim NewValue2 As String
        Dim P1 As String
        Dim P2 As String
        Dim P3 As String
        Dim Truc As Boolean
        Dim Code1, Code2, Code3 As String
        Dim Mounth() As String = {"Null", "Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        Dim ex As Exception

        Try
            ' An empty default means a missing value reads as length 0 and falls through to the
            ' first-run branch.
            Value1 = GetSetting("VB_Winset", "Setup", "Value3", "")
            Value2 = GetSetting("VB_Winset", "Setup", "Value4", "")

            ' Any stored length other than 0 or 16 is rejected at once as unregistered.
            If Len(Value1) = 0 Or Len(Value1) = 16 Then
                If Len(Value1) = 16 Then
                    ' Dividing by 13 reverses the multiplication used when saving; an exact
                    ' quotient has 15 digits, the length the Truc test requires.
                    Value1 = CLng(Value1) / 13
                End If
                If Len(Value2) = 16 Then
                    Value2 = CLng(Value2) / 13
                End If
            Else
                txtStatus.Text = "PLEASE REGISTER FSI"
                ValidCopy = False
                Exit Sub
            End If

            Dim ID As String = Environment.MachineName().ToString()

            Code1 = Mid$(ID, Len(ID), 1)
            Code2 = Mid$(ID, Len(ID) - 1, 1)
            Code3 = Mid$(ID, Len(ID) - 2, 1)

            Truc = False
            ' A Value1 that is empty, or whose quotient is not 15 digits long, is treated as a
            ' first run and reaches the Else branch that stamps a new trial.
            If Len(Value1) = 15 Then
                Truc = True
            Else
                Truc = False
            End If

            ' Both flags start True; each failing test below clears ValidCopy.
            ValidCopy = True
            TrialCopy = True
            If Truc = True Then

                ' Characters 13–15 are a type tail: "999" marks a trial, "888" a registered copy,
                ' and anything else is rejected.
                If Mid(Value1, 13) <> "999" And Mid(Value1, 13) <> "888" Then
                    ValidCopy = False
                    txtStatus.Text = "PLEASE REGISTER FSI"
                    Exit Sub
                End If

                If Mid(Value1, 13) = "999" Then 'Trial Version
                    txtStatus.Text = "TRIAL VERSION"
                End If

                If Mid(Value1, 13) = "888" Then 'Register Version

                    ' Same machine-name test as cmdRegister_Click, so a registered value copied to
                    ' another computer fails here.
                    If (Mid(Value1, 3, 2) <> CStr(Asc(Code1))) Or (Mid(Value1, 7, 2) <> CStr(Asc(Code2))) Or (Mid(Value1, 11, 2) <> CStr(Asc(Code3))) Then
                        ValidCopy = False
                        txtStatus.Text = "PLEASE REGISTER FSI"
                        Exit Sub
                    End If
                    ' For "888", digit pairs 1–2, 5–6 and 9–10 carry month, day and year, each
                    ' stored plus 13; a pair of 14, for example, selects Mounth(1), "Jan".
                    P1 = Mid(Value1, 1, 2)
                    P2 = Mid(Value1, 5, 2)
                    P3 = Mid(Value1, 9, 2)
                    DateVar = Mounth(CInt(P1) - 13) & " " & CInt(P2) - 13 & ","
                    ' A year result of two digits is prefixed with "20" and a single digit with
                    ' "200", giving a four-digit year for CDate.
                    If Len(CInt(P3) - 13 & "") = 2 Then
                        DateVar = DateVar & "20" & CInt(P3) - 13
                    Else
                        DateVar = DateVar & "200" & CInt(P3) - 13
                    End If
                    ' Days is positive when the decoded date is in the past and negative when it
                    ' is in the future.
                    Days = DateDiff(DateInterval.Day, CDate(DateVar), Today())
                    If Days < 0 Then
                        TrialCopy = False
                        txtStatus.Text = "REGISTERED"
                    End If
                    ' Over 30 days expires the copy; 0–29 shows the remaining count; a future date
                    ' (Days < 0) counts as registered without a countdown.
                    If Days > 30 Then
                        ValidCopy = False
                        txtStatus.Text = "FSI REGISTRATION - EXPIRED"
                        lblStatusTxt.Text = ""
                    End If
                    If Days < 30 And Days >= 0 Then
                        txtStatus.Text = "REGISTERED"
                        lblStatusTxt.Text = "THE FSI REGISTRATION EXPIRES IN:  " & 30 - Days & "  DAYS"
                    End If
                End If

                ' For a trial value the machine check is replaced by a self-consistency check:
                ' pair 1–2 minus 22 must equal pair 5–6 minus 11 and pair 9–10 minus 33.
                If Mid(Value1, 13) = "999" Then  'Trial Version Expired
                    If ((CInt(Mid(Value1, 1, 2)) - 22) <> (CInt(Mid(Value1, 5, 2)) - 11)) Or ((CInt(Mid(Value1, 1, 2)) - 22) <> (CInt(Mid(Value1, 9, 2)) - 33)) Then
                        ValidCopy = False
                        txtStatus.Text = "PLEASE REGISTER FSI"
                        Exit Sub
                    End If
                    ' Trial values keep their date in the other pairs, 3–4, 7–8 and 11–12, again
                    ' each plus 13.
                    P1 = Mid(Value1, 3, 2)
                    P2 = Mid(Value1, 7, 2)
                    P3 = Mid(Value1, 11, 2)
                    DateVar = Mounth(CInt(P1) - 13) & " " & CInt(P2) - 13 & ","
                    If Len(CInt(P3) - 13 & "") = 2 Then
                        DateVar = DateVar & "20" & CInt(P3) - 13
                    Else
                        DateVar = DateVar & "200" & CInt(P3) - 13
                    End If

                    ' The window counts both ends: Days 0–30 is active and shows 31 − Days
                    ' remaining, so on day 0 it shows 31.
                    Days = DateDiff(DateInterval.Day, CDate(DateVar), Today())

                    If Days > 30 Then
                        txtStatus.Text = "TRIAL VERSION - EXPIRED"
                        lblStatusTxt.Text = "Trial version expired. Please register ZenneNor"
                        ValidCopy = False
                    End If

                    If Days >= 0 And Days <= 30 Then
                        txtStatus.Text = "TRIAL VERSION"
                        lblStatusTxt.Text = "THE TRIAL VERSION EXPIRES IN:  " & 31 - Days & "  DAYS"
                    End If
                    If Days < 0 Then
                        ValidCopy = False
                        txtStatus.Text = "TRIAL VERSION - EXPIRED"
                    End If

                End If
                ' Value2 is checked with the same trial rules; a date later than today invalidates
                ' the copy, and otherwise Value4 is rewritten with today's stamp.
                If Mid(Value2, 13) = "999" Then
                    If ((CInt(Mid(Value2, 1, 2)) - 22) <> (CInt(Mid(Value2, 5, 2)) - 11)) Or ((CInt(Mid(Value2, 1, 2)) - 22) <> (CInt(Mid(Value2, 9, 2)) - 33)) Then
                        ValidCopy = False
                        txtStatus.Text = "PLEASE REGISTER FSI"
                        Exit Sub
                    End If
                    P1 = Mid(Value2, 3, 2)
                    P2 = Mid(Value2, 7, 2)
                    P3 = Mid(Value2, 11, 2)
                    DateVar = Mounth(CInt(P1) - 13) & " " & CInt(P2) - 13 & ","
                    If Len(CInt(P3) - 13 & "") = 2 Then
                        DateVar = DateVar & "20" & CInt(P3) - 13
                    Else
                        DateVar = DateVar & "200" & CInt(P3) - 13
                    End If
                    Days = DateDiff(DateInterval.Day, CDate(DateVar), Today())
                    If Days < 0 Then
                        txtStatus.Text = "PLEASE REGISTER FSI"
                        lblStatusTxt.Text = ""
                        ValidCopy = False
                    Else
                        ' Month and day are zero-padded to two characters and the year is cut to
                        ' its last two digits before the offsets are added.
                        DateVar = Today()
                        P1 = Trim(Month(CDate(DateVar)))
                        If Len(P1) = 1 Then P1 = "0" & P1
                        P2 = Trim(Day(CDate(DateVar)))
                        If Len(P2) = 1 Then P2 = "0" & P2
                        P3 = Year(CDate(DateVar))
                        P3 = Mid(P3, 3)
                        ' The stamp is built from today's day, month and year digits plus fixed
                        ' offsets and ends in 999, then saved multiplied by 13, the same encoding
                        ' the decode path divides out.
                        NewValue2 = CInt(CDbl(P2) + 22) & CInt(CDbl(P1) + 13) & CInt(CDbl(P2) + 11) & CInt(CDbl(P2) + 13) & CInt(CDbl(P2) + 33) & CInt(CDbl(P3) + 13) & 999

                        SaveSetting("Dorvitia Stream", "Startup", "SecondKey2", Trim(CLng(NewValue2) * 13))
                        SaveSetting("VB_Winset", "Setup", "Value4", Trim(CLng(NewValue2) * 13))
                    End If

                    ' Leaving here skips nothing else, since this block is the last work in the
                    ' Truc branch.
                    Exit Sub
                End If

            Else
                ' First run: builds a trial stamp from today's date in the same way and writes it
                ' to all four registry values, so the next start decodes it as a fresh trial.
                DateVar = Today()
                P1 = Trim(Month(CDate(DateVar)))
                If Len(P1) = 1 Then P1 = "0" & P1
                P2 = Trim(Day(CDate(DateVar)))
                If Len(P2) = 1 Then P2 = "0" & P2
                P3 = Year(CDate(DateVar))
                P3 = Mid(P3, 3)
                NewValue2 = CInt(CDbl(P2) + 22) & CInt(CDbl(P1) + 13) & CInt(CDbl(P2) + 11) & CInt(CDbl(P2) + 13) & CInt(CDbl(P2) + 33) & CInt(CDbl(P3) + 13) & 999

                SaveSetting("Dorvitia Stream", "Startup", "EnterKey2", Trim(CLng(NewValue2) * 13))
                SaveSetting("Dorvitia Stream", "Startup", "SecondKey2", Trim(CLng(NewValue2) * 13))
                SaveSetting("VB_Winset", "Setup", "Value3", Trim(CLng(NewValue2) * 13))
                SaveSetting("VB_Winset", "Setup", "Value4", Trim(CLng(NewValue2) * 13))

                ' Default number and date formatting settings are written only on this first-run
                ' path.
                SaveSetting("Dorvitia Stream", "Startup", "DecimalSep", ".")
                SaveSetting("Dorvitia Stream", "Startup", "DateSep", "/")
                SaveSetting("Dorvitia Stream", "Startup", "LeadingZeroes", "yes")
                txtStatus.Text = "TRIAL VERSION"
            End If

        Catch ex
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Each field keeps its current text unless a non-empty saved value exists; the name defaults
    ''' to the Windows user name.
    ''' </summary>
    Private Sub LoadAddress()
        Dim RegAddr As String

        txtUser.Text = Environment.UserName
        RegAddr = GetSetting("Dorvitia Stream", "Startup", "User", "")
        If RegAddr <> "" Then
            txtUser.Text = RegAddr
        End If
        RegAddr = GetSetting("Dorvitia Stream", "Startup", "Organization", "")
        If RegAddr <> "" Then
            txtOrg.Text = RegAddr
        End If
        RegAddr = GetSetting("Dorvitia Stream", "Startup", "Address1", "")
        If RegAddr <> "" Then
            txtAddr1.Text = RegAddr
        End If
        RegAddr = GetSetting("Dorvitia Stream", "Startup", "Address2", "")
        If RegAddr <> "" Then
            txtAddr2.Text = RegAddr
        End If
        RegAddr = GetSetting("Dorvitia Stream", "Startup", "City", "")
        If RegAddr <> "" Then
            txtCity.Text = RegAddr
        End If
        RegAddr = GetSetting("Dorvitia Stream", "Startup", "State", "")
        If RegAddr <> "" Then
            txtState.Text = RegAddr
        End If
        RegAddr = GetSetting("Dorvitia Stream", "Startup", "PostCode", "")
        If RegAddr <> "" Then
            txtPostCode.Text = RegAddr
        End If
        RegAddr = GetSetting("Dorvitia Stream", "Startup", "Country", "")
        If RegAddr <> "" Then
            txtCountry.Text = RegAddr
        End If
        RegAddr = GetSetting("Dorvitia Stream", "Startup", "Phone", "")
        If RegAddr <> "" Then
            txtPhone.Text = RegAddr
        End If
        RegAddr = GetSetting("Dorvitia Stream", "Startup", "Fax", "")
        If RegAddr <> "" Then
            txtFax.Text = RegAddr
        End If
        RegAddr = GetSetting("Dorvitia Stream", "Startup", "Email", "")
        If RegAddr <> "" Then
            txtEmail.Text = RegAddr
        End If
    End Sub

    ''' <summary>
    ''' Requires name and company, saves every contact field so LoadAddress can restore it later,
    ''' then writes a plain-text registration file.
    ''' </summary>
    Private Sub cmdRegFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegFile.Click
        Dim RegFile As String

        Dim ex As Exception

        Try
            If Len(Trim(txtUser.Text)) = 0 Then
                lblComment.Text = "Name field can not be blank"
                txtUser.Focus()
                Exit Sub
            End If

            If Len(Trim(txtOrg.Text)) = 0 Then
                lblComment.Text = "Company field can not be blank"
                txtOrg.Focus()
                Exit Sub
            End If

            ' Saved before the file is written, so the registry keeps the details even if file
            ' creation later fails.
            SaveSetting("Dorvitia Stream", "Startup", "User", txtUser.Text)
            SaveSetting("Dorvitia Stream", "Startup", "Organization", txtOrg.Text)
            SaveSetting("Dorvitia Stream", "Startup", "Address1", txtAddr1.Text)
            SaveSetting("Dorvitia Stream", "Startup", "Address2", txtAddr2.Text)
            SaveSetting("Dorvitia Stream", "Startup", "City", txtCity.Text)
            SaveSetting("Dorvitia Stream", "Startup", "State", txtState.Text)
            SaveSetting("Dorvitia Stream", "Startup", "PostCode", txtPostCode.Text)
            SaveSetting("Dorvitia Stream", "Startup", "Country", txtCountry.Text)
            SaveSetting("Dorvitia Stream", "Startup", "Phone", txtPhone.Text)
            SaveSetting("Dorvitia Stream", "Startup", "Fax", txtFax.Text)
            SaveSetting("Dorvitia Stream", "Startup", "Email", txtEmail.Text)

            lblRegFile.Text = "Please send following file by email at register@company.example"
            RegFile = RootDirectory & "\SetFiles\Register_FS_Integration.txt"
            lblRegFilePath.Text = RegFile

            ' Output mode creates or overwrites the file on each click; the product ID printed is
            ' the value computed in form1_Load.
            FileOpen(10, RegFile, OpenMode.Output)
            PrintLine(10, "Example Software Inc.")
            PrintLine(10, "100 Main Street")
            PrintLine(10, "Springfield, BC, A1A 1A1")
            PrintLine(10, "Canada")
            PrintLine(10, "Tel: 1 555 010 0100")
            PrintLine(10, "Fax: 1 555 010 0199")
            PrintLine(10, "Email: register@company.example")
            PrintLine(10, "")
            PrintLine(10, "")
            PrintLine(10, "          ZENNENOR")
            PrintLine(10, "             REGISTRATION FILE")
            PrintLine(10, "")
            PrintLine(10, "")
            PrintLine(10, "  Product ID:      " & ProdID)
            PrintLine(10, "  Version:         10.B02")
            PrintLine(10, "")
            PrintLine(10, "  Name:            " & txtUser.Text)
            PrintLine(10, "  Company:         " & txtOrg.Text)
            PrintLine(10, "  Street Address1: " & txtAddr1.Text)
            PrintLine(10, "  Street Address2: " & txtAddr2.Text)
            PrintLine(10, "  City:            " & txtCity.Text)
            PrintLine(10, "  State:           " & txtState.Text)
            PrintLine(10, "  Post code        " & txtPostCode.Text)
            PrintLine(10, "  Country:         " & txtCountry.Text)
            PrintLine(10, "  Phone:           " & txtPhone.Text)
            PrintLine(10, "  Fax:             " & txtFax.Text)
            PrintLine(10, "  Email:           " & txtEmail.Text)
            PrintLine(10, "")
            PrintLine(10, "")
            PrintLine(10, "Please send this file by email at: register@company.example")
            PrintLine(10, "or by fax at: 1 555 010 0199")
            FileClose(10)
        Catch ex
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Any failure to open the help file is caught and ignored without a message.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Try
            Help.ShowHelp(Me, RootDirectory & "\bin\ZenneNor Help.chm")
        Catch ex As Exception

        End Try


    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim FieldsDataType As New frmDatSetFieldsType
            FieldsDataType.Show()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim cmRegionalApp As New frmRegional
        cmRegionalApp.Show()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click

        Try
            Dim DbConnection As New frmDbConnection
            DbConnection.Show()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        Try
            Dim AppendTable As New frmAppendTable
            AppendTable.Show()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
End Class

Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data
Imports Microsoft.Win32.Registry
Imports System.Security

Partial Public Class frmReg
    ''' <summary>
    ''' The parts are strings so they can hold either plain digits or encrypted hex.
    ''' </summary>
    Structure CurrentDate
        Public Day As String
        Public Month As String
        Public Year As String
    End Structure

    Public TrialPeriod As Integer = 10
    Public BuyNowURL As String = "https://shop.example/product/trackskull/"           'sets the URL for the Buy Now button
    Public RegSubKeyName As String = "Microsoft\\Windows\\CurrentVersion\\Software\\2llukskcartwen"       'sets the destination of the registry keys
    Public RegSubKeyCMP As String = "Microsoft\\Windows\\CurrentVersion\\Software\\2llukskcartwen"

    ''' <summary>
    ''' Changing this key makes the stored dates undecryptable. Decrypt then returns "" and the
    ''' trial reads as 0 days used.
    ''' </summary>
    Dim key As Encryption.Data = New Encryption.Data("R@%A!N#D")
    Public SilentStart As Boolean = False           'If start in trial mode, don't show the reg form
    Public SupportMe As Boolean = False             'Whether or not to show the "About" button

    ''' <summary>
    ''' When False, a missing trial start is treated as tampering instead of being created.
    ''' </summary>
    Public CreateKeys As Boolean = True             'When set to true, it will create the Trial Period registry entries
    ''' <summary>
    ''' This must match how the existing registry values were written. Otherwise Decrypt returns ""
    ''' for plain values.
    ''' </summary>
    Public EncryptKeys As Boolean = True
    Public ProgressBarStartingX As Integer = 8            'Sets the inital x location of the trial bar
    Public ProgressBarStartingY As Integer = 120   'Sets the initial y location of the trial bar
    Public ProgressBarWidth As Integer = 624              'Sets the initial/full width of the trial bar
    Public ProgressBarHeight As Integer = 32              'Sets the height of the trial bar
    Public hash As New Encryption.Hash(Encryption.Hash.Provider.SHA512)
    Public InTrial As Boolean = True
    Public FullVersion As Boolean = False
    Public UsedTrialDays As String = ""
    Public RN As String = ""
    Public RC As String = ""

    Sub LoadProgramUnreg(ByVal DaysUsed As String)
        ' ShowDialog blocks until the main form closes.
        frmMain.ShowDialog()
        Application.Exit()          'shuts down everything when the main form is closed
    End Sub
    Sub LoadProgramReg(ByVal UserName As String, ByVal SerialNumber As String)
        ' Each insert allows for the dashes already added. "ABCDEFGHIJKLMNOP" becomes
        ' "ABCD-EFGH-IJKL-MNOP".
        SerialNumber = SerialNumber.Insert(4, "-")
        SerialNumber = SerialNumber.Insert(8, "-")
        SerialNumber = SerialNumber.Insert(12, "-")

        frmMain.ShowDialog()
        Application.Exit()          'shuts down everything when the main form is closed
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

        ' Adds the event and the event hander the the Application's
        ' ThreadException event.
        Dim myHandler As clsThreadExceptionHandler = New clsThreadExceptionHandler
        AddHandler Application.ThreadException, AddressOf myHandler.ThreadException

        ' Sets the UnhandledException event handler for this thread.
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf myHandler.UnhandledException

    End Sub

    Sub FillBar(ByVal DaysUsed As Integer, ByVal TotalDays As Integer)
        'This controls the look of the form which lets you know how much of your trial period has expired.
        'It also disables buttons if the trial period is over, etc.

        If TotalDays < 0 Then
            MsgBox("An error has occurred!" & vbCr & vbCr & "The author has alloted you a trial period less than zero days, which is impossible. Please contact the author and tell him/her of this error.")
            Application.Exit()
        End If
        If DaysUsed > TotalDays Then
            TrialText.Text = "Your trial has expired!"
            UsedTrialBar.Size = New Size(ProgressBarWidth, ProgressBarHeight)
            UsedTrialBar.Location = New Point(ProgressBarStartingX, ProgressBarStartingY)
            TrialPeriodDisplay.Visible = False
            Exit Sub
        End If

        ' The last day already counts as expired here. The Continue button below also requires
        ' fewer used days than TrialPeriod.
        If DaysUsed = TotalDays Then
            TrialText.Text = "Your trial has expired!"
            UsedTrialBar.Size = New Size(ProgressBarWidth, ProgressBarHeight)
            UsedTrialBar.Location = New Point(ProgressBarStartingX, ProgressBarStartingY)
            TrialPeriodDisplay.Visible = False
            Exit Sub
        End If
        Dim Percent As Double = DaysUsed / TotalDays

        ' Example: width 624, 10 days, 3 used. The used bar is 187.2, rounded to 187. The
        ' remaining part is 436.8, rounded to 437. The used bar starts at x 8 + 436.8, which
        ' rounds to 445, so it fills the right end.
        TrialPeriodDisplay.Size = New Size(ProgressBarWidth - (ProgressBarWidth / TotalDays * DaysUsed), ProgressBarHeight)
        TrialText.Text = "You have " & TotalDays - DaysUsed & " days remaining in your free trial period."
        UsedTrialBar.Size = New Size(ProgressBarWidth / TotalDays * DaysUsed, ProgressBarHeight)
        UsedTrialBar.Location = New Point(ProgressBarStartingX + (ProgressBarWidth - (ProgressBarWidth / TotalDays * DaysUsed)), ProgressBarStartingY)

    End Sub

    Public Sub CreateRegKeys()
        Try
            Dim Today As CurrentDate
            Today.Day = CStr(DateTime.Now.Day)
            Today.Month = CStr(DateTime.Now.Month)
            Today.Year = CStr(DateTime.Now.Year)

            If EncryptKeys = True Then
                Today.Day = Encrypt(Today.Day)
                Today.Month = Encrypt(Today.Month)
                Today.Year = Encrypt(Today.Year)
            End If
            'Creates the registration keys

            Dim key As Microsoft.Win32.RegistryKey
            ' The day, month and year are stored in the UserSettings, OperatingSystem and GUID
            ' values. Form1_Load reads them back under those names.
            key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True).CreateSubKey(RegSubKeyName)
            key.SetValue("UserSettings", Today.Day)
            key.SetValue("OperatingSystem", Today.Month)
            key.SetValue("GUID", Today.Year)
            key.Close()
        Catch e As Exception
            MessageBox.Show(e.Message)
        End Try

    End Sub

    Public Function DiffDate(ByVal OrigDay As String, ByVal OrigMonth As String, ByVal OrigYear As String) As Long
        'This function calculates the difference between two days

        Try
            ' CDate parses in the current culture. That is why Form1_Load swaps day and month
            ' where needed.
            Dim Date1 As Date = CDate(OrigMonth & "/" & OrigDay & "/" & OrigYear)
            Dim Date2 As Date = DateTime.Now

            ' This counts day boundaries crossed. For a start on the 3rd and today the 13th, it
            ' gives 10. The week arguments have no effect on a day interval.
            DiffDate = DateDiff(DateInterval.Day, Date1, Date2, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        Catch e As Exception
            ' On an unparsable or empty date, the Long result is 0, which counts as no trial days
            ' used.
            DiffDate = Nothing
        End Try
    End Function

    Function Encrypt(ByVal text As String) As String
        'Encryption function

        Dim symm As Encryption.Symmetric = New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)

        Return symm.Encrypt(New Encryption.Data(text), key).ToHex()

    End Function

    ''' <summary>
    ''' Returns "" on any failure, including an empty or non-hex input.
    ''' </summary>
    Function Decrypt(ByVal hexstream As String) As String
        ' Decryption function

        Dim out As String = ""
        Try
            Dim symm As Encryption.Symmetric = New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)
            Dim edata As Encryption.Data = New Encryption.Data
            edata.Hex = hexstream

            out = symm.Decrypt(edata, key).ToString()
            Return out
        Catch
        End Try
        Return out
    End Function

    ''' <summary>
    ''' Uses the key from a new dlgReg instance, not the key field. On failure it returns "".
    ''' </summary>
    Function DecryptU(ByVal hexstream As String) As String
        ' Decryption function that uses the registration key for decryption

        Dim out As String = ""
        Try
            Dim reg As New dlgReg

            Dim symm As Encryption.Symmetric = New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)
            Dim edata As Encryption.Data = New Encryption.Data
            edata.Hex = hexstream

            out = symm.Decrypt(edata, reg.skey).ToString()
            Return out
        Catch
        End Try
        Return out

    End Function
    Function EncryptU(ByVal text As String) As String
        ' Encryption function that uses the registration key for encryption

        Dim reg As New dlgReg

        Dim symm As Encryption.Symmetric = New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)

        Return symm.Encrypt(New Encryption.Data(text), reg.skey).ToHex()

    End Function

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This function handles the loading of the form.

        Dim CreateKeysT As Boolean = True

        Dim key2 As Microsoft.Win32.RegistryKey
        ' This makes sure the subkey exists, so the read-only open below does not return Nothing.
        key2 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True).CreateSubKey(RegSubKeyName)

        Dim key3 As Microsoft.Win32.RegistryKey
        key3 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\\" & RegSubKeyName)
        Dim UserSettings As String = (key3.GetValue("UserSettings", "")).ToString()                    'Trial start day
        ' Read under the exact name CreateRegKeys writes: value names are case-sensitive under Mono.
        Dim OperatingSystem As String = (key3.GetValue("OperatingSystem", "")).ToString()              'Trial start month
        Dim GUID As String = (key3.GetValue("GUID", "")).ToString()                  'Trial start year
        Dim REGISTRATIONNAME As String = (key3.GetValue("USERID", "")).ToString()    'Registration Name
        Dim REGCODE As String = (key3.GetValue("LOCALPATH", "")).ToString()    'Registration Code
        Dim CompID As String = (key3.GetValue("CompID", "")).ToString()
        Dim Enable As String = (key3.GetValue("Enable", "")).ToString()

        key3.Close()

        If CreateKeys = False Then
            If UserSettings = "" Then
                MsgBox("The registration information has been tampered with, and the program has been shut down.", MsgBoxStyle.Critical, "Tamper Error!")
                Application.Exit()
                Exit Sub
            End If
        Else
            If CreateKeysT = CreateKeys Then
                ' The locals above were read before the keys existed, so they stay empty this run.
                ' DiffDate then returns 0, and a first launch shows no days used.
                If UserSettings = "" Then          'If the registry keys are missing, create them.
                    CreateRegKeys()
                End If
            End If
        End If

        If EncryptKeys = True Then
            UserSettings = Decrypt(UserSettings)
            OperatingSystem = Decrypt(OperatingSystem)
            GUID = Decrypt(GUID)
        End If

        Try
            Dim CurentDate As Date = DateTime.Now()       ' Gets the current date
            ' Only whether this parse throws matters; the comparison result is unused. A culture
            ' that reads dates as day/month cannot parse "10/31/2009", which sends control to the
            ' swap below.
            Dim CompareDate As Date = DateTime.Parse("10/31/2009")
            DateTime.Compare(CurentDate, CompareDate)
        Catch ex As Exception
            ' The date format is not month/day/year, so swap day and month

            Dim temp As Integer
            ' The swap goes through an Integer, so both parts must be numeric. After the swap, the
            ' month/day/year strings built in DiffDate and below match the current culture's
            ' order.
            temp = UserSettings
            UserSettings = OperatingSystem
            OperatingSystem = temp

        End Try
        UsedTrialDays = DiffDate(UserSettings, OperatingSystem, GUID)
        FillBar(DiffDate(UserSettings, OperatingSystem, GUID), TrialPeriod)
        ' The lock is persisted, but the Enable value read above is from before this write, so the
        ' tamper check below acts on the next launch.
        If DiffDate(UserSettings, OperatingSystem, GUID) > TrialPeriod Then
            unregbutton.Enabled = False
            InTrial = False

            Dim key4 As Microsoft.Win32.RegistryKey
            key4 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True).CreateSubKey(RegSubKeyName)
            key4.SetValue("Enable", "1")
            key4.Close()

        End If

        If OperatingSystem <> "" Then
            Dim StringDate As String = OperatingSystem & "/" & UserSettings & "/" & GUID           'Puts all keys together in one
            ' A start date later than now means the clock was set back.
            If DateTime.Compare(DateTime.Now(), CDate(StringDate)) < 0 Then
                unregbutton.Enabled = False
                InTrial = False

                Dim key4 As Microsoft.Win32.RegistryKey
                key4 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True).CreateSubKey(RegSubKeyName)
                key4.SetValue("Enable", "1")
                key4.Close()

            End If
        End If

        If Enable = "1" Then
            unregbutton.Enabled = False
            InTrial = False
            ' The display is hidden only once the trial has run out. So the message appears only
            ' when the lock came from a clock change, not from an expired trial.
            If TrialPeriodDisplay.Visible = True Then
                MsgBox("The system clock has been manually changed, and the application has been locked out to prevent unauthorized access!", MsgBoxStyle.Critical, "Tamper Warning!")
            End If
        End If

        If SupportMe = False Then
            About.Visible = False
        Else
            About.Visible = True
        End If


        If REGISTRATIONNAME <> "" Then

            RN = DecryptU(REGISTRATIONNAME)                   ' Registration Name from Registry
            RC = DecryptU(REGCODE)                            ' Registration Code from Registry

            Dim ERC As String = REGISTRATIONNAME
            ' A registration is valid only when the decrypted code equals the first 16 characters
            ' of the stored name value as it sits in the registry, still encrypted.
            ERC = ERC.Remove(16, ERC.Length - 16)                     ' Remove everything after the first 16 characters

            If ERC = DecryptU(REGCODE) Then                              ' Compare to the registration code from the registry
                ' This matches only if CompID was written with the same encryption of this
                ' machine's board ID. When the board ID cannot be read, "DEFAULT_MB" is compared
                ' instead.
                If EncryptU(getMotherboardId()) = CompID Then
                    ' Code is valid

                    InTrial = False
                    FullVersion = True
                    Dim key5 As Microsoft.Win32.RegistryKey
                    key5 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True).CreateSubKey(RegSubKeyName)
                    ' Clearing the lock flag lets a valid registration override an earlier clock
                    ' lock on the next start. This run already read Enable above.
                    key5.SetValue("Enable", "")
                    key5.Close()
                End If
            End If
        End If

    End Sub

    Function getMotherboardId() As String
        Try
            getMotherboardId = HardwareMotherboardID.nsMotherBoardID.MotherBoardID.GetMotherBoardID().Trim().ToString
        Catch ex As Exception
            ' This fallback makes the CompID check compare against a fixed value instead of
            ' throwing.
            getMotherboardId = "DEFAULT_MB"

        End Try

    End Function


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' used to control the Registration Form

        Timer1.Enabled = False
        If FullVersion = True Then
            Me.Hide()
            LoadProgramReg(RN, RC)
            Exit Sub
        End If

        If InTrial = True Then
            If SilentStart = True Then          'if the program is set to start in Trial mode, then
                Me.Hide()                           'hide the form and load the program in Trial Mode
                LoadProgramUnreg(UsedTrialDays)
                Exit Sub
            End If
        End If

    End Sub

    Private Sub exitbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitbutton.Click
        Application.Exit()                          'Shuts down everything on exit button click
    End Sub

    Private Sub buybutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buybutton.Click
        'buys the product online, pulls up the web page for it
        System.Diagnostics.Process.Start(BuyNowURL)
    End Sub

    Private Sub unlockbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unlockbutton.Click
        'unlocks the product
        Dim UnlockForm As New dlgReg()
        ' This form stays hidden after the dialog returns.
        Me.Hide()
        UnlockForm.ShowDialog()

    End Sub

    Private Sub unregbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unregbutton.Click
        ' Opens the program in unregistered mode

        Me.Hide()
        ' UsedTrialDays is a string and is converted to a number for this comparison.
        If UsedTrialDays < TrialPeriod Then
            LoadProgramUnreg(UsedTrialDays)
        Else
            End                                         'Ends the whole program & closes all windows associated with it
        End If

    End Sub

    Private Sub About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles About.Click
        'Shows the About dialog
        Dim reg As New dlgRegAbout
        reg.ShowDialog()
    End Sub

End Class

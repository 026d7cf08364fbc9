Imports System.IO
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports DotRas
Imports Sunisoft.IrisSkin

''' <summary>
''' Drives a PPPoE broadband connection through the DotRas dialer from a single form. On load it
''' checks for administrator rights and relaunches itself elevated if it lacks them. It then
''' restores saved credentials from a file at the drive root, may connect automatically, and places
''' startup and desktop shortcuts to itself. Button1 either hangs up every active RAS connection, or
''' writes an all-users phone book entry named Options and dials it with the typed credentials;
''' either way the credentials and auto-connect choice are saved back under a restricted ACL. The
''' shared state flag is set by Button1, corrected by Timer1 from live connection status, and read
''' by Timer2 to relabel controls and by FormClosing to hide the window instead of closing while
''' connected.
''' </summary>
Public Class Form1
    Private os As OperatingSystem
    ''' <summary>
    ''' One dialer instance lives as long as the form and is reconfigured on every connect attempt
    ''' in Button1_Click.
    ''' </summary>
    Private dialer As New DotRas.RasDialer
    ''' <summary>
    ''' True while a connection is believed to be up: Button1_Click sets it right after dialing or
    ''' hanging up, Timer1 overwrites it from the live RAS status, and Timer2 and FormClosing only
    ''' read it.
    ''' </summary>
    Private state As Boolean = False
    Dim username As String = ""
    Dim password As String = ""
    ''' <summary>
    ''' Scratch value used by Timer1_Tick to hold the state of the connection being examined.
    ''' </summary>
    Private status As RasConnectionState
    ''' <summary>
    ''' Serves as the loop variable in Timer1_Tick; connection1 plays the same role for the hang-up
    ''' loop in Button1_Click.
    ''' </summary>
    Private connection As RasConnection
    Private connection1 As RasConnection
    ''' <summary>
    ''' While state is True, a close by the user or a program is cancelled and the form is hidden to
    ''' the notification area, so the form and its timers stay alive; a Windows shutdown is let
    ''' through. When state is False the close proceeds normally.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If state = True And e.CloseReason <> CloseReason.WindowsShutDown Then
            e.Cancel = True
            NF.BalloonTipText = "تم الاتصال بالسيرفر بنجاح لاستعادة البرنامج اضغط هنا"
            ' The argument is a timeout in milliseconds; clicking the tray icon runs
            ' NF_MouseClick, which shows the form again.
            NF.ShowBalloonTip(50)
            Me.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the event suppresses the default behaviour of the caption's help button, and the
    ''' about form is shown instead.
    ''' </summary>
    Private Sub Form1_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        e.Cancel = True
        about.Show()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A process that is not in the Administrators role relaunches itself with the runas verb,
        ' which asks Windows for elevation, and then ends; only an elevated instance gets past
        ' this block.
        Dim identity = WindowsIdentity.GetCurrent()
        Dim principal = New WindowsPrincipal(identity)
        If principal.IsInRole(WindowsBuiltInRole.Administrator) Then

        Else
            ' UseShellExecute has to be True for the runas verb to be honoured by Process.Start.
            Dim info As New ProcessStartInfo
            With info
                .UseShellExecute = True
                .FileName = System.Reflection.Assembly.GetEntryAssembly.Location()
                .Verb = "runas"
            End With
            ' If the user declines the elevation prompt, Process.Start throws Win32Exception,
            ' which is swallowed; End runs in both cases, so the non-elevated instance never shows
            ' its form.
            Try
                Process.Start(info)
            Catch ex As System.ComponentModel.Win32Exception
            End Try
            End
        End If
        ' os must be set before the saved-settings block below, because PerformClick runs
        ' Button1_Click synchronously and that handler branches on os.Platform.
        os = Environment.OSVersion()
        ' The settings file holds three lines written by Button1_Click: user name, password and
        ' the auto-connect flag. With no file the text boxes keep their designer values and
        ' nothing is dialled.
        If My.Computer.FileSystem.FileExists("C:\info.000") Then
            Dim file As New StreamReader("C:\info.000")
            Dim info(3) As String
            For i As Integer = 0 To 2
                info(i) = file.ReadLine()
            Next
            ' The reader is closed before Button1_Click can run, since that handler rewrites this
            ' same file.
            file.Close()
            TextBox1.Text = info(0)
            TextBox2.Text = info(1)
            ' A flag of 0 leaves auto-connect unchecked; any other value (Button1_Click writes 1)
            ' simulates a click on Button1, so dialing happens during load, before the form is
            ' first shown.
            If info(2) = "0" Then
                chk.Checked = False
            Else
                Button1.PerformClick()
            End If
        Else

        End If

        ' The skin definition is read from aaa.ssk in the executable's own folder.
        Dim skin As New SkinEngine()

        skin.SerialNumber = "YOUR-IRISSKIN-SERIAL"
        skin.SkinFile = Application.StartupPath + "\aaa.ssk"

        If os.Platform = PlatformID.Win32NT Then

        Else

        End If
        ' Shortcuts to the running executable are recreated on every load: one in the user's
        ' Startup folder, so the program starts at logon, and one on the desktop. Save overwrites
        ' an existing shortcut of the same name.
        Dim wshShell As New IWshRuntimeLibrary.WshShellClass
        Dim MyShortcut As IWshRuntimeLibrary.WshShortcut
        MyShortcut = wshShell.CreateShortcut(Environment.GetFolderPath(Environment.SpecialFolder.Startup) + "\asi.lnk")
        MyShortcut.TargetPath = System.Reflection.Assembly.GetEntryAssembly.Location()
        MyShortcut.Save()
        MyShortcut = Nothing

        MyShortcut = wshShell.CreateShortcut(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) + "\OptionsConnection.lnk")
        MyShortcut.TargetPath = System.Reflection.Assembly.GetEntryAssembly.Location()
        MyShortcut.Save()
    End Sub

    ''' <summary>
    ''' Toggles the connection. When state is True it hangs up; otherwise it rewrites the RAS
    ''' configuration files and dials synchronously. In every case it then saves the credentials and
    ''' auto-connect flag to the settings file and opens a web page in the default browser.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Shown whenever any step of writing the files or dialing throws.
        Dim msg As String = "فشل في الاتصال من فضلك حاول مرة اخري او اتصل بالدعم الفني "
        If state = True Then
            ' Every active RAS connection on the machine is hung up, not only the one this form
            ' dialed. state is cleared at once, and Timer1 re-derives it on its next tick.
            For Each connection1 In RasConnection.GetActiveConnections

                connection1.HangUp()
            Next
            state = False
        Else

            ' The Win32NT branch and the other branch perform the same steps. They differ only in
            ' the order of the two statements in their Catch blocks and a leading space in the
            ' balloon text.
            If os.Platform = PlatformID.Win32NT Then
                Dim phoneBookPath, sharedAccessPath As String
                ' StreamWriter does not create missing folders, so the Pbk folder is created first
                ' when absent.
                Dim folderpath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Microsoft\Network\Connections\Pbk\"
                If Directory.Exists(folderpath) Then

                Else
                    Directory.CreateDirectory(folderpath)
                End If
                phoneBookPath = folderpath + "rasphone.pbk"
                sharedAccessPath = folderpath + "sharedaccess.ini"
                Try
                    ' Phone book entry written verbatim. Its section header [Options] is the entry
                    ' name the dialer selects below, and the Device and Port lines bind it to the
                    ' PPPoE WAN miniport.
                    Dim txt() As String = {"[Options]", _
                                                "Encoding=1", _
                                                "Type=0", _
                                                "AutoLogon=0", _
                                                "UseRasCredentials=1", _
                                                "DialParamsUID=14255703", _
                                                "Guid=E8956AA56793624BA8AA753F602DED26", _
                                                "BaseProtocol=1", _
                                                "VpnStrategy=0", _
                                                "ExcludedProtocols=3", _
                                                "LcpExtensions=1", _
                                                "DataEncryption=0", _
                                                "SwCompression=0", _
                                                "NegotiateMultilinkAlways=1", _
                                                "SkipNwcWarning=0", _
                                                "SkipDownLevelDialog=0", _
                                                "SkipDoubleDialDialog=0", _
                                                "DialMode=0", _
                                                "DialPercent=0", _
                                                "DialSeconds=0", _
                                                "HangUpPercent=0", _
                                                "HangUpSeconds=0", _
                                                "OverridePref=15", _
                                                "RedialAttempts=0", _
                                                "RedialSeconds=0", _
                                                "IdleDisconnectSeconds=0", _
                                                "RedialOnLinkFailure=0", _
                                                "CallbackMode=0", _
                                                "CustomDialDll=", _
                                                "CustomDialFunc=", _
                                                "CustomRasDialDll=", _
                                                "AuthenticateServer=0", _
                                                "ShareMsFilePrint=0", _
                                                "BindMsNetClient=0", _
                                                "SharedPhoneNumbers=0", _
                                                "GlobalDeviceSettings=0", _
                                                "PrerequisiteEntry=", _
                                                "PrerequisitePbk=", _
                                                "PreferredPort=PPPoE4-0", _
                                                "PreferredDevice=WAN Miniport (PPPOE)", _
                                                "PreferredBps=0", _
                                                "PreferredHwFlow=0", _
                                                "PreferredProtocol=0", _
                                                "PreferredCompression=0", _
                                                "PreferredSpeaker=0", _
                                                "PreferredMdmProtocol=0", _
                                                "PreviewUserPw=0", _
                                                "PreviewDomain=0", _
                                                "PreviewPhoneNumber=0", _
                                                "ShowDialingProgress=0", _
                                                "ShowMonitorIconInTaskBar=0", _
                                                "CustomAuthKey=-1", _
                                                "AuthRestrictions=1904", _
                                                "TypicalAuth=1", _
                                                "IpPrioritizeRemote=1", _
                                                "IpHeaderCompression=0", _
                                                "IpAddress=0.0.0.0", _
                                                "IpDnsAddress=0.0.0.0", _
                                                "IpDns2Address=0.0.0.0", _
                                                "IpWinsAddress=0.0.0.0", _
                                                "IpWins2Address=0.0.0.0", _
                                                "IpAssign=1", _
                                                "IpNameAssign=1", _
                                                "IpFrameSize=1006", _
                                                "IpDnsFlags=0", _
                                                "IpNBTFlags=1", _
                                                "TcpWindowSize=0", _
                                                "UseFlags=0", _
                                                "IpSecFlags=0", _
                                                "IpDnsSuffix=", _
                                                "NETCOMPONENTS=", _
                                                "ms_msclient=0", _
                                                "ms_server=0", _
                                                "MEDIA=rastapi", _
                                                "Port=PPPoE4-0", _
                                                "Device=WAN Miniport (PPPOE)", _
                                                "DEVICE=PPPoE", _
                                                "LastSelectedPhone=0", _
                                                "PromoteAlternates=0", _
                                                "TryNextAlternateOnFail=1"}

                    ' StreamWriter truncates an existing rasphone.pbk, so afterwards the file
                    ' holds only the Options entry.
                    Dim file As New StreamWriter(phoneBookPath)
                    For i As Integer = 0 To txt.Length - 1
                        file.WriteLine(txt(i))
                    Next
                    file.Close()
                    ' sharedaccess.ini is rewritten the same way. It lists seven built-in TCP
                    ' service entries (FTP 21, Telnet 23, SMTP 25, POP3 110, IMAP3 220, IMAP4 143,
                    ' HTTP 80), each with equal external and internal ports.
                    Dim txt2() As String = {"[Contents.Server]", _
                             "00000001=0", _
                             "00000002=0", _
                             "00000003=0", _
                             "00000004=0", _
                             "00000005=0", _
                             "00000006=0", _
                             "00000007=0", _
                             "[Server.00000001]", _
                             "Title=FTP Server", _
                             "Protocol=TCP", _
                             "Port=21", _
                             "InternalPort=21", _
                             "BuiltIn=1", _
                             "[Server.00000002]", _
                             "Title=Telnet Server", _
                             "Protocol=TCP", _
                             "Port=23", _
                             "InternalPort=23", _
                             "BuiltIn=1", _
                             "[Server.00000003]", _
                             "Title=Internet Mail Server (SMTP)", _
                             "Protocol=TCP", _
                             "Port=25", _
                             "InternalPort=25", _
                             "BuiltIn=1", _
                             "[Server.00000004]", _
                             "Title=Post-Office Protocol Version 3 (POP3)", _
                             "Protocol=TCP", _
                             "Port=110", _
                             "InternalPort=110", _
                             "BuiltIn=1", _
                             "[Server.00000005]", _
                             "Title=Internet Mail Access Protocol Version 3 (IMAP3)", _
                             "Protocol=TCP", _
                             "Port=220", _
                             "InternalPort=220", _
                             "BuiltIn=1", _
                             "[Server.00000006]", _
                             "Title=Internet Mail Access Protocol Version 4 (IMAP4)", _
                             "Protocol=TCP", _
                             "Port=143", _
                             "InternalPort=143", _
                             "BuiltIn=1", _
                             "[Server.00000007]", _
                             "Title=Web Server (HTTP)", _
                             "Protocol=TCP", _
                             "Port=80", _
                             "InternalPort=80", _
                             "BuiltIn=1"}

                    Dim file2 As New StreamWriter(sharedAccessPath)
                    For i As Integer = 0 To txt2.Length - 1
                        file2.WriteLine(txt2(i))
                    Next
                    file2.Close()
                    ' Any asynchronous dial still pending on the reused dialer is cancelled before
                    ' its properties are changed.
                    dialer.DialAsyncCancel()
                    dialer.EntryName = "Options"
                    ' The dialer reads the all-users phone book, and EntryName has to match the
                    ' [Options] section written above for these settings to be the ones dialled.
                    dialer.PhoneBookPath = RasPhoneBook.GetPhoneBookPath(RasPhoneBookType.AllUsers)
                    ' These same text box values are persisted to the settings file once the If
                    ' block of this handler finishes.
                    dialer.Credentials = New System.Net.NetworkCredential(TextBox1.Text, TextBox2.Text)

                    ' Dial blocks until the link is up or fails. A failure throws and lands in the
                    ' Catch, so the lines after it run only on success.
                    dialer.Dial()

                    state = True

                    ' On success the form hides to the tray, and the balloon tells the user to
                    ' click the icon to bring it back.
                    Me.Visible = False
                    NF.BalloonTipText = "تم الاتصال بالسيرفر بنجاح لاستعادة البرنامج اضغط هنا"
                    NF.ShowBalloonTip(20)
                Catch ex As Exception
                    MsgBox(msg, MsgBoxStyle.OkOnly, " خطا في الاتصال")
                    ' state stays False, so Timer2 keeps the button offering to connect.
                    state = False
                End Try
            Else
                ' Same sequence as the Win32NT branch: ensure the Pbk folder exists, overwrite
                ' both files, then dial the Options entry.
                Dim phoneBookPath, sharedAccessPath As String
                Dim folderpath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Microsoft\Network\Connections\Pbk\"
                If Directory.Exists(folderpath) Then

                Else
                    Directory.CreateDirectory(folderpath)

                End If
                phoneBookPath = folderpath + "rasphone.pbk"
                sharedAccessPath = folderpath + "sharedaccess.ini"
                Try
                    Dim txt() As String = {"[Options]", _
                                                "Encoding=1", _
                                                "Type=0", _
                                                "AutoLogon=0", _
                                                "UseRasCredentials=1", _
                                                "DialParamsUID=14255703", _
                                                "Guid=E8956AA56793624BA8AA753F602DED26", _
                                                "BaseProtocol=1", _
                                                "VpnStrategy=0", _
                                                "ExcludedProtocols=3", _
                                                "LcpExtensions=1", _
                                                "DataEncryption=0", _
                                                "SwCompression=0", _
                                                "NegotiateMultilinkAlways=1", _
                                                "SkipNwcWarning=0", _
                                                "SkipDownLevelDialog=0", _
                                                "SkipDoubleDialDialog=0", _
                                                "DialMode=0", _
                                                "DialPercent=0", _
                                                "DialSeconds=0", _
                                                "HangUpPercent=0", _
                                                "HangUpSeconds=0", _
                                                "OverridePref=15", _
                                                "RedialAttempts=0", _
                                                "RedialSeconds=0", _
                                                "IdleDisconnectSeconds=0", _
                                                "RedialOnLinkFailure=0", _
                                                "CallbackMode=0", _
                                                "CustomDialDll=", _
                                                "CustomDialFunc=", _
                                                "CustomRasDialDll=", _
                                                "AuthenticateServer=0", _
                                                "ShareMsFilePrint=0", _
                                                "BindMsNetClient=0", _
                                                "SharedPhoneNumbers=0", _
                                                "GlobalDeviceSettings=0", _
                                                "PrerequisiteEntry=", _
                                                "PrerequisitePbk=", _
                                                "PreferredPort=PPPoE4-0", _
                                                "PreferredDevice=WAN Miniport (PPPOE)", _
                                                "PreferredBps=0", _
                                                "PreferredHwFlow=0", _
                                                "PreferredProtocol=0", _
                                                "PreferredCompression=0", _
                                                "PreferredSpeaker=0", _
                                                "PreferredMdmProtocol=0", _
                                                "PreviewUserPw=0", _
                                                "PreviewDomain=0", _
                                                "PreviewPhoneNumber=0", _
                                                "ShowDialingProgress=0", _
                                                "ShowMonitorIconInTaskBar=0", _
                                                "CustomAuthKey=-1", _
                                                "AuthRestrictions=1904", _
                                                "TypicalAuth=1", _
                                                "IpPrioritizeRemote=1", _
                                                "IpHeaderCompression=0", _
                                                "IpAddress=0.0.0.0", _
                                                "IpDnsAddress=0.0.0.0", _
                                                "IpDns2Address=0.0.0.0", _
                                                "IpWinsAddress=0.0.0.0", _
                                                "IpWins2Address=0.0.0.0", _
                                                "IpAssign=1", _
                                                "IpNameAssign=1", _
                                                "IpFrameSize=1006", _
                                                "IpDnsFlags=0", _
                                                "IpNBTFlags=1", _
                                                "TcpWindowSize=0", _
                                                "UseFlags=0", _
                                                "IpSecFlags=0", _
                                                "IpDnsSuffix=", _
                                                "NETCOMPONENTS=", _
                                                "ms_msclient=0", _
                                                "ms_server=0", _
                                                "MEDIA=rastapi", _
                                                "Port=PPPoE4-0", _
                                                "Device=WAN Miniport (PPPOE)", _
                                                "DEVICE=PPPoE", _
                                                "LastSelectedPhone=0", _
                                                "PromoteAlternates=0", _
                                                "TryNextAlternateOnFail=1"}

                    Dim file As New StreamWriter(phoneBookPath)
                    For i As Integer = 0 To txt.Length - 1
                        file.WriteLine(txt(i))
                    Next
                    file.Close()
                    Dim txt2() As String = {"[Contents.Server]", _
                             "00000001=0", _
                             "00000002=0", _
                             "00000003=0", _
                             "00000004=0", _
                             "00000005=0", _
                             "00000006=0", _
                             "00000007=0", _
                             "[Server.00000001]", _
                             "Title=FTP Server", _
                             "Protocol=TCP", _
                             "Port=21", _
                             "InternalPort=21", _
                             "BuiltIn=1", _
                             "[Server.00000002]", _
                             "Title=Telnet Server", _
                             "Protocol=TCP", _
                             "Port=23", _
                             "InternalPort=23", _
                             "BuiltIn=1", _
                             "[Server.00000003]", _
                             "Title=Internet Mail Server (SMTP)", _
                             "Protocol=TCP", _
                             "Port=25", _
                             "InternalPort=25", _
                             "BuiltIn=1", _
                             "[Server.00000004]", _
                             "Title=Post-Office Protocol Version 3 (POP3)", _
                             "Protocol=TCP", _
                             "Port=110", _
                             "InternalPort=110", _
                             "BuiltIn=1", _
                             "[Server.00000005]", _
                             "Title=Internet Mail Access Protocol Version 3 (IMAP3)", _
                             "Protocol=TCP", _
                             "Port=220", _
                             "InternalPort=220", _
                             "BuiltIn=1", _
                             "[Server.00000006]", _
                             "Title=Internet Mail Access Protocol Version 4 (IMAP4)", _
                             "Protocol=TCP", _
                             "Port=143", _
                             "InternalPort=143", _
                             "BuiltIn=1", _
                             "[Server.00000007]", _
                             "Title=Web Server (HTTP)", _
                             "Protocol=TCP", _
                             "Port=80", _
                             "InternalPort=80", _
                             "BuiltIn=1"}

                    Dim file2 As New StreamWriter(sharedAccessPath)
                    For i As Integer = 0 To txt2.Length - 1
                        file2.WriteLine(txt2(i))
                    Next
                    file2.Close()

                    dialer.DialAsyncCancel()
                    dialer.EntryName = "Options"
                    dialer.PhoneBookPath = RasPhoneBook.GetPhoneBookPath(RasPhoneBookType.AllUsers)
                    dialer.Credentials = New System.Net.NetworkCredential(TextBox1.Text, TextBox2.Text)

                    ' Blocking dial; a failure skips straight to the Catch below, leaving state
                    ' False.
                    dialer.Dial()

                    state = True

                    Me.Visible = False
                    NF.BalloonTipText = " تم الاتصال بالسيرفر بنجاح لاستعادة البرنامج اضغط هنا"
                    NF.ShowBalloonTip(20)
                Catch ex As Exception
                    state = False
                    MsgBox(msg, MsgBoxStyle.OkOnly, " خطا في الاتصال")
                End Try
            End If
        End If
        ' Runs after the hang-up path and the connect path alike, including a failed dial. The ACL
        ' is applied before writing, so the file is already restricted when the credentials go in.
        RestrictToCurrentUser("C:\info.000")
        ' StreamWriter replaces the whole file. Line order must stay user name, password, flag,
        ' because Form1_Load reads the lines by position.
        Dim file1 As New StreamWriter("C:\info.000")
        file1.WriteLine(TextBox1.Text)
        file1.WriteLine(TextBox2.Text)
        ' 1 makes the next load dial automatically; 0 leaves connecting to the user.
        If chk.Checked Then
            file1.WriteLine("1")
        Else
            file1.WriteLine("0")
        End If
        file1.Close()
        ' Opens a web page in the default browser after every click of Button1, whichever path
        ' ran.
        System.Diagnostics.Process.Start("https://www.facebook.com/options.drarolia")

    End Sub

    ''' <summary>
    ''' Gives fileName an explicit ACL with inheritance switched off, granting FullControl only to
    ''' the current user, the built-in Administrators group and LocalSystem.
    ''' </summary>
    Private Sub RestrictToCurrentUser(ByVal fileName As String)
        Dim security As New FileSecurity()
        ' isProtected True blocks inheritance from the parent folder, and preserveInheritance
        ' False discards inherited entries instead of copying them in as explicit rules.
        security.SetAccessRuleProtection(True, False)
        security.AddAccessRule(New FileSystemAccessRule(WindowsIdentity.GetCurrent().User, FileSystemRights.FullControl, AccessControlType.Allow))
        security.AddAccessRule(New FileSystemAccessRule(New SecurityIdentifier(WellKnownSidType.BuiltinAdministratorsSid, Nothing), FileSystemRights.FullControl, AccessControlType.Allow))
        security.AddAccessRule(New FileSystemAccessRule(New SecurityIdentifier(WellKnownSidType.LocalSystemSid, Nothing), FileSystemRights.FullControl, AccessControlType.Allow))
        ' The Using block only opens the file, creating it with this ACL if it is missing, and
        ' closes it at once; nothing is written. OpenOrCreate leaves an existing file's contents
        ' intact.
        Using stream As New FileStream(fileName, FileMode.OpenOrCreate, FileSystemRights.FullControl, FileShare.ReadWrite, 4096, FileOptions.None, security)
        End Using
        ' Applies the same ACL to a file that already existed, since the FileStream constructor
        ' only uses the security argument when it creates the file.
        System.IO.File.SetAccessControl(fileName, security)
    End Sub

    ''' <summary>
    ''' Shows two fixed message boxes, one after the other, with service and program information.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MsgBox("Sample Net لخدمات الانترنت .. نعمل جاهدين علي تقديم افضل مستوي للخدمة لكافة المستخدمين ...نسعي لرفع سرعة الخط الرئيسي لنوفر لكل المشتركين خدمة علي افضل مستوي ...نعمل علي صيانة كافة انواع اجهزة الكمبيوتر واللاب توب الاجهزة القديمة والحديثة ...حل كافة مشاكل الانترنت في اسرع وقت ممكن ونقوم بعمل صيانة كافة مشاكل الانترنت مجانا ")
        MsgBox("برنامج اوبشن كونكشن لعمل اتصال البرودباند برمجة فلان الفلاني 01000000000")
    End Sub


    ''' <summary>
    ''' Clicking the tray icon restores a form hidden by FormClosing or by a successful dial.
    ''' </summary>
    Private Sub NF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NF.MouseClick
        Me.Visible = True
    End Sub

    ''' <summary>
    ''' Polls RAS for the real connection status, so state also reflects connections dropped or made
    ''' outside this form. state starts False, so with no active connections it stays False. With
    ''' several connections, the value left is that of the last one enumerated, because each
    ''' iteration overwrites it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        state = False
        For Each connection In RasConnection.GetActiveConnections()
            status = connection.GetConnectionStatus().ConnectionState
            If status = RasConnectionState.Connected Then
                state = True
            Else
                state = False
            End If
            ' Setting the field to Nothing does not disturb the enumeration; it leaves the field
            ' empty once the loop finishes.
            connection = Nothing

        Next
    End Sub

    ''' <summary>
    ''' Relabels Button1 and Label3 from state on each tick, so the controls follow whatever Timer1
    ''' or Button1_Click last stored. The button reads as disconnect or connect, and the label as
    ''' connected or not connected to the server.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If state = True Then
            Button1.Text = "قطع الاتصال"
            Label3.Text = "متصل بالسيرفر"
        ElseIf state = False Then
            Button1.Text = "الاتصال بالانترنت"
            Label3.Text = " غير متصل بالسيرفر"
        Else
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        System.Diagnostics.Process.Start("http://10.0.0.10/cyrinia/index.php")
    End Sub
End Class

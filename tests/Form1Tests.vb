Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports DotRas
Imports OptionsConnection
Imports Xunit

' Each test shows Form1 as the program does and drives it through its own controls.
' On Mono every press of Button1 ends in RestrictToCurrentUser's exception (Windows file
' access rules): the tests take it and assert what the press did before it.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Form1 reads and writes its saved login at this fixed path. Each test starts and ends without
    ''' the file, so one test's login cannot fill another test's fields.
    ''' </summary>
    Private Const SavedLogin As String = "C:\info.000"

    Public Sub New()
        ' xUnit builds a new instance for each test, so calling Dispose here clears what an
        ' earlier test left behind before any form is made.
        Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(SavedLogin)
        ' GetActiveConnections returns a copy, so hanging up inside the loop does not change the
        ' array being walked.
        For Each connection In RasConnection.GetActiveConnections()
            connection.HangUp()
        Next
    End Sub

    ' Long enough for Timer1 (each second) and then Timer2 to tick.
    Private Shared Sub LetTimersTick()
        Dim until = DateTime.Now.AddSeconds(1.5)
        Do While DateTime.Now < until
            ' DoEvents pumps the message loop so the forms timers fire on this thread; the Sleep
            ' keeps the wait from spinning.
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Shared Sub Connect(ByVal form As Form1)
        form.Show()
        form.TextBox1.Text = "user1"
        form.TextBox2.Text = "pass1"
        ' Record.Exception takes the exception the press ends in, so the assertions after Connect
        ' see the state the click reached before it.
        Record.Exception(Sub() form.Button1.PerformClick())
    End Sub

    <Fact>
    Public Sub StartMakesTheShortcutsNamingTheProgram()
        Dim startup = Environment.GetFolderPath(Environment.SpecialFolder.Startup) + "\asi.lnk"
        Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) + "\OptionsConnection.lnk"
        File.Delete(startup)
        File.Delete(desktop)
        Using form As New Form1()
            form.Show()
        End Using
        ' Save writes TargetPath as plain text, so each shortcut file is expected to read back as
        ' exactly the entry assembly's location.
        Dim program = Assembly.GetEntryAssembly().Location
        Assert.Equal(program, File.ReadAllText(startup))
        Assert.Equal(program, File.ReadAllText(desktop))
    End Sub

    <Fact>
    Public Sub SavedLoginWithZeroFillsTheFieldsAndDialsNothing()
        ' A third line of "0" is expected to fill both fields, leave chk unchecked and dial
        ' nothing.
        File.WriteAllLines(SavedLogin, {"user1", "pass1", "0"})
        Using form As New Form1()
            form.Show()
            Assert.Equal("user1", form.TextBox1.Text)
            Assert.Equal("pass1", form.TextBox2.Text)
            Assert.False(form.chk.Checked)
            Assert.Empty(RasConnection.GetActiveConnections())
        End Using
    End Sub

    <Fact>
    Public Sub SavedLoginWithOneConnectsAtStart()
        File.WriteAllLines(SavedLogin, {"user1", "pass1", "1"})
        Using form As New Form1()
            ' With "1" the form dials while being shown and may then throw, so the exception is
            ' taken and only the single active connection is checked.
            Record.Exception(Sub() form.Show())
            Assert.Single(RasConnection.GetActiveConnections())
        End Using
    End Sub

    <Fact>
    Public Sub ConnectWritesThePhonebookDialsAndHides()
        Dim phonebook = RasPhoneBook.GetPhoneBookPath(RasPhoneBookType.AllUsers)
        ' Deleting the phonebook first shows that the click itself writes the [Options] entry,
        ' which Dial needs or it throws.
        File.Delete(phonebook)
        Using form As New Form1()
            Connect(form)
            Assert.Contains("[Options]", File.ReadAllLines(phonebook))
            Assert.Single(RasConnection.GetActiveConnections())
            Assert.False(form.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub StatusShowsTheConnectionAndItsDrop()
        Using form As New Form1()
            Connect(form)
            LetTimersTick()
            Assert.Equal("قطع الاتصال", form.Button1.Text)
            Assert.Equal("متصل بالسيرفر", form.Label3.Text)
            ' The line drops: no active connection remains.
            RasConnection.GetActiveConnections().Single().HangUp()
            LetTimersTick()
            Assert.Equal(" غير متصل بالسيرفر", form.Label3.Text)
            form.Close()
            ' With no connection active, Close really closes and disposes the form, unlike the
            ' connected case below.
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub CloseWhileConnectedHidesToTheTray()
        Using form As New Form1()
            Connect(form)
            ' Connect leaves the form hidden, so it is shown again to check that Close only hides
            ' it while a connection is up.
            form.Visible = True
            form.Close()
            Assert.False(form.IsDisposed)
            Assert.False(form.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub DisconnectHangsUpEveryConnection()
        Using form As New Form1()
            Connect(form)
            form.Visible = True
            ' A second press while connected is expected to hang up every active connection
            ' instead of dialing.
            Record.Exception(Sub() form.Button1.PerformClick())
            Assert.Empty(RasConnection.GetActiveConnections())
            LetTimersTick()
            Assert.Equal("الاتصال بالانترنت", form.Button1.Text)
            Assert.Equal(" غير متصل بالسيرفر", form.Label3.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HelpButtonOpensTheAboutForm()
        Using form As New Form1()
            form.Show()
            ' OnHelpButtonClicked is protected, so reflection is used to raise HelpButtonClicked
            ' as a click on the caption help button would.
            GetType(Form).GetMethod("OnHelpButtonClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {New CancelEventArgs()})
            ' Single fails if the handler opened no about form or more than one.
            Dim shown = Application.OpenForms.OfType(Of about)().Single()
            Assert.True(shown.Visible)
            shown.Close()
        End Using
    End Sub
End Class

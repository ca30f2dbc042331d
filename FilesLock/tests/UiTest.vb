Imports System.IO.IsolatedStorage
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Microsoft.Win32

''' <summary>
''' Base of the window tests. Each test starts and ends with no stored files and no saved
''' settings, and leaves the Run value as it found it. It dates the program's folder to now, so
''' that Form3's trial check does not fire however old the runner's folder is. OnUi runs a body
''' on a new STA thread, so the default form instances are new for each call, and answers the
''' dialogs it opens.
''' </summary>
<Collection("UI")>
Public MustInherit Class UiTest
    Implements IDisposable

    Protected Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"
    Private ReadOnly runValue As Object
    Private ReadOnly folders As New List(Of String)
    ''' <summary>The type names of the dialogs answered with OK, in order.</summary>
    Protected ReadOnly Dialogs As New List(Of String)

    ''' <summary>The program's default window instances of the calling thread.</summary>
    Friend Shared ReadOnly Property Forms As Global.FilesLock.My.MyProject.MyForms
        Get
            Return Global.FilesLock.My.MyProject.Forms
        End Get
    End Property

    Friend Shared ReadOnly Property Settings As Global.FilesLock.My.MySettings
        Get
            Return Global.FilesLock.My.MySettings.Default
        End Get
    End Property

    Protected Sub New()
        runValue = Registry.GetValue("HKEY_CURRENT_USER\" & RunKey, "FilesLock", Nothing)
        Directory.SetLastWriteTime(Application.StartupPath, Date.Now)
        Clean()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clean()
        Dim run As RegistryKey = Registry.CurrentUser.OpenSubKey(RunKey, True)
        If runValue IsNot Nothing Then
            run.SetValue("FilesLock", runValue)
        ElseIf run IsNot Nothing Then
            run.DeleteValue("FilesLock", False)
        End If
        For Each folder As String In folders
            Directory.Delete(folder, True)
        Next
    End Sub

    ''' <summary>A new empty folder, deleted after the test.</summary>
    Protected Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        folders.Add(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Removes the program's isolated store and the user.config that Mono keeps for the runner,
    ''' then reloads the default settings.
    ''' </summary>
    Private Shared Sub Clean()
        Dim exe As New Uri(GetType(Form3).Assembly.Location)
        Dim store As IsolatedStorageFile = IsolatedStorageFile.GetStore(IsolatedStorageScope.Machine Or IsolatedStorageScope.Assembly,
                                                                        Nothing, New System.Security.Policy.Url(exe.AbsoluteUri))
        Dim storeFolder As DirectoryInfo = CType(GetType(IsolatedStorageFile).GetField("directory", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(store), DirectoryInfo)
        store.Remove()
        File.Delete(storeFolder.FullName & ".storage")
        DeleteIfEmpty(storeFolder.Parent.FullName)
        Dim loaded As Integer = Settings.potr
        Dim provider As Type = Type.GetType("System.Configuration.CustomizableFileSettingsProvider, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089")
        For Each field As String In {"userRoamingPath", "userLocalPath"}
            Dim folder As String = CStr(provider.GetField(field, BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing))
            If folder <> "" AndAlso Directory.Exists(folder) Then
                File.Delete(Path.Combine(folder, "user.config"))
                DeleteIfEmpty(folder)
                DeleteIfEmpty(Path.GetDirectoryName(folder))
            End If
        Next
        Settings.Reload()
    End Sub

    Private Shared Sub DeleteIfEmpty(ByVal folder As String)
        If Directory.Exists(folder) AndAlso Directory.GetFileSystemEntries(folder).Length = 0 Then Directory.Delete(folder)
    End Sub

    ''' <summary>
    ''' Runs body on a new STA thread and disposes every window left open after it. A timer on
    ''' that thread answers each message box or dialog that body opens by pressing its OK button,
    ''' and an exception that an event handler lets through fails the test.
    ''' </summary>
    Protected Sub OnUi(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim thread As New Thread(Sub()
                                     Dim unhandled As Threading.ThreadExceptionEventHandler = Sub(sender, e) failure = If(failure, e.Exception)
                                     AddHandler Application.ThreadException, unhandled
                                     Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
                                     AddHandler answer.Tick, AddressOf AnswerDialogs
                                     answer.Start()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = If(failure, ex)
                                     End Try
                                     answer.Dispose()
                                     RemoveHandler Application.ThreadException, unhandled
                                     For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         open.Dispose()
                                     Next
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        If Not thread.Join(60000) Then Throw New TimeoutException("The window thread did not finish.")
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If open.Visible AndAlso open.GetType().Assembly Is GetType(Form).Assembly Then
                Dialogs.Add(open.GetType().Name)
                Dim ok As Button = FindOk(open)
                If ok IsNot Nothing Then ok.PerformClick() Else open.DialogResult = DialogResult.OK
            End If
        Next
    End Sub

    Private Shared Function FindOk(ByVal parent As Control) As Button
        For Each child As Control In parent.Controls
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = "OK" Then Return CType(child, Button)
            Dim inner As Button = FindOk(child)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Lets the window thread handle its messages and timers for a while.</summary>
    Protected Shared Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        While Date.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

End Class

Imports System.Net
Imports System.Reflection
Imports System.Threading
Imports DevExpress.Xpo
Imports DevExpress.XtraBars.Demos.LanroVia.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a fresh store, the web stand-in as proxy, and a user who answers the
''' dialogs the screens open.
''' </summary>
Public Module TestSupport
    Private server As WebStandIn.WebServer

    ''' <summary>
    ''' Gives the program an empty store file of its own, and the window thread's context.
    ''' </summary>
    Public Function NewStore() As String
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "lanrovia-" & Guid.NewGuid().ToString("N") & ".xml")
        Session.DefaultSession = New Session(path)
        Utilities.FreeVer = True
        Utilities.TheProject = Nothing
        Utilities.ProjectSERPForm = Nothing
        Utilities.GlobalRanks.Clear()
        Utilities.Languages = SEOLanguage.LoadLanguages()
        Return path
    End Function

    ''' <summary>
    ''' Makes the user a new one: Mono keeps the settings in a folder named after the test assembly,
    ''' which goes, and none has been read yet.
    ''' </summary>
    Public Sub NewUser()
        Dim local As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        If Directory.Exists(local) Then
            For Each company As String In Directory.GetDirectories(local)
                For Each folder As String In Directory.GetDirectories(company, GetType(TestSupport).Assembly.GetName().Name & "_*")
                    Directory.Delete(folder, True)
                Next
            Next
        End If
        Restart()
    End Sub

    ''' <summary>
    ''' The settings as the program reads them when it starts again.
    ''' </summary>
    Public Sub Restart()
        MySettings.Default.PropertyValues.Clear()
    End Sub

    ''' <summary>
    ''' Starts the web stand-in once and makes it the proxy of every request.
    ''' </summary>
    Public Sub UseWeb()
        If server Is Nothing Then
            server = New WebStandIn.WebServer(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sites"), 0)
            server.Start()
            WebRequest.RegisterPrefix("https://", New PlainForSecure)
        End If
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", server.Port)
        ' As the program's App.config does: responses left open keep their connection under Mono.
        ServicePointManager.DefaultConnectionLimit = 1000
    End Sub

    ''' <summary>
    ''' The web stand-in serves plain HTTP only: a secure address is asked for over HTTP.
    ''' </summary>
    Private Class PlainForSecure
        Implements IWebRequestCreate

        Public Function Create(ByVal uri As Uri) As WebRequest Implements IWebRequestCreate.Create
            Return WebRequest.Create("http://" & uri.Authority & uri.PathAndQuery)
        End Function
    End Class

    ''' <summary>
    ''' Processes window messages until the condition holds; fails after the timeout.
    ''' </summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim deadline As Date = Now.AddSeconds(seconds)
        While Not condition()
            If Now > deadline Then Throw New TimeoutException("The condition was not met in time")
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    Public Sub Pump(Optional ByVal milliseconds As Integer = 200)
        Dim deadline As Date = Now.AddMilliseconds(milliseconds)
        While Now < deadline
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Raises a protected event method of a control, as the user's input does.
    ''' </summary>
    Public Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        Dim m As MethodInfo = target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing)
        m.Invoke(target, New Object() {e})
    End Sub

    Public Sub KeyUp(ByVal target As Control, ByVal key As Keys)
        Raise(target, "OnKeyUp", New KeyEventArgs(key))
    End Sub

    Public Function FieldOf(ByVal target As Object, ByVal name As String) As Object
        Dim t As Type = target.GetType()
        While t IsNot Nothing
            ' A WithEvents variable keeps its value in a field named with a leading underscore.
            Dim f As FieldInfo = If(t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance),
                                    t.GetField("_" & name, BindingFlags.NonPublic Or BindingFlags.Instance))
            If f IsNot Nothing Then Return f.GetValue(target)
            t = t.BaseType
        End While
        Throw New MissingFieldException(name)
    End Function

    ''' <summary>
    ''' The user's answers to the dialogs that open while it is alive: the first open form that an
    ''' answer fits is handed to it, once; message boxes get the given button and their text is kept.
    ''' </summary>
    Public Class User
        Implements IDisposable
        Private ReadOnly timer As New System.Windows.Forms.Timer With {.Interval = 50}
        Private ReadOnly answers As New List(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
        Public ReadOnly Messages As New List(Of String)
        Public MessageAnswer As DialogResult = DialogResult.OK

        Public Sub New()
            AddHandler timer.Tick, AddressOf Tick
            timer.Start()
        End Sub

        Public Function OnForm(Of T As Form)(ByVal action As Action(Of T)) As User
            answers.Add(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
                        Function(f) TypeOf f Is T, Sub(f) action(CType(f, T))))
            Return Me
        End Function

        ''' <summary>
        ''' Types a path and picks a file type in the next file dialog, then confirms it.
        ''' </summary>
        Public Function OnFileDialog(ByVal path As String, Optional ByVal filterIndex As Integer = 1) As User
            answers.Add(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
                        Function(f) f.GetType().Name = "DialogForm",
                        Sub(f)
                            Dim dialog As Object = FieldOf(f, "owner")
                            If filterIndex > 0 Then CType(FieldOf(dialog, "fileTypeComboBox"), ComboBox).SelectedIndex = filterIndex - 1
                            CType(FieldOf(dialog, "fileNameComboBox"), ComboBox).Text = path
                            CType(FieldOf(dialog, "openSaveButton"), Button).PerformClick()
                        End Sub))
            Return Me
        End Function

        ''' <summary>
        ''' Cancels the next file dialog.
        ''' </summary>
        Public Function CancelFileDialog() As User
            answers.Add(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
                        Function(f) f.GetType().Name = "DialogForm", Sub(f) f.DialogResult = DialogResult.Cancel))
            Return Me
        End Function

        ''' <summary>
        ''' Answers the visible forms. An answer runs later from the form's message queue, so that the
        ''' dialogs it opens are answered too: a timer does not tick again while its Tick runs.
        ''' </summary>
        Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If Not f.Visible Then Continue For
                If f.GetType().Name = "MessageBoxForm" Then
                    Messages.Add(CStr(FieldOf(f, "msgbox_text")))
                    f.DialogResult = MessageAnswer
                    Continue For
                End If
                Dim index As Integer = answers.FindIndex(Function(a) a.Key(f))
                If index >= 0 Then
                    f.BeginInvoke(answers(index).Value, f)
                    answers.RemoveAt(index)
                    Exit For
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            timer.Dispose()
        End Sub
    End Class
End Module

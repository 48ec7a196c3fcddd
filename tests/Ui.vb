Imports System.Runtime.ExceptionServices
Imports LTboot_GUI

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' GUI work on one thread with a message loop, as the program does, in a working
''' folder that holds copies of the shipped .inf files. Dialogs that a test does not answer itself
''' (message boxes, file dialogs, any other) are closed by a timer, and their titles kept in Dialogs.
''' </summary>
Friend Module Ui
    Friend ReadOnly Dialogs As New List(Of String)
    Private ReadOnly Answers As New Dictionary(Of Type, Action(Of Form))
    Private ReadOnly Answering As New HashSet(Of Form)
    Private Host As Form

    ''' <summary>
    ''' A HEX file with 16 program bytes at 800, 4 EEPROM bytes at F00000, 2 configuration bytes
    ''' at 300000 and the 8 ID bytes "LTBOOT01" at 200000.
    ''' </summary>
    Friend ReadOnly HexFile As String() = {":100800004142434445464748494A4B4C4D4E4F5060", ":0200000400F00A",
        ":040000001122334452", ":020000040030CA", ":020000000E1FD1", ":020000040020DA", ":080000004C54424F4F543031C3", ":00000001FF"}

    Friend ReadOnly Property Main As GUI
        Get
            Return LTboot_GUI.My.MyProject.Forms.GUI
        End Get
    End Property

    Friend Function Terminal() As String
        Return String.Join(vbLf, Main.ListBox_Terminal.Items.Cast(Of Object)())
    End Function

    Friend Function TempFile(ByVal ParamArray Lines() As String) As String
        Dim Name As String = Path.GetTempFileName()
        File.WriteAllLines(Name, Lines)
        Return Name
    End Function

    ''' <summary>
    ''' Runs Action on the GUI thread once "I Agree" has opened the main window.
    ''' </summary>
    Friend Sub Run(ByVal Action As Action)
        SyncLock Dialogs
            If Host Is Nothing Then StartThread()
        End SyncLock
        Dim Failure As ExceptionDispatchInfo = Nothing
        Host.Invoke(New MethodInvoker(Sub()
                                          Try
                                              If Not Main.Visible Then
                                                  LTboot_GUI.My.MyProject.Forms.License.Show()
                                                  LTboot_GUI.My.MyProject.Forms.License.Button_License_Agree.PerformClick()
                                              End If
                                              Action()
                                          Catch ex As Exception
                                              Failure = ExceptionDispatchInfo.Capture(ex)
                                          End Try
                                      End Sub))
        If Failure IsNot Nothing Then Failure.Throw()
    End Sub

    ''' <summary>
    ''' Closes the main window while the working folder is still the tests' own, so that what
    ''' closing saves is not written where the test runner works.
    ''' </summary>
    Friend Sub Finish()
        If Host IsNot Nothing Then Host.Invoke(New MethodInvoker(AddressOf Main.Close))
    End Sub

    ''' <summary>
    ''' Answers the next dialog of type T that the program shows.
    ''' </summary>
    Friend Sub Answer(Of T As Form)(ByVal Action As Action(Of T))
        Answers(GetType(T)) = Sub(Dialog) Action(CType(Dialog, T))
    End Sub

    ''' <summary>
    ''' Answers the next file dialog that the program shows with Name, as a user types it.
    ''' </summary>
    Friend Sub AcceptFileDialog(ByVal Dialog As FileDialog, ByVal Name As String)
        Answers(GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic)) =
            Sub(Shown)
                CType(GetType(FileDialog).GetField("fileNameComboBox", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Dialog), ComboBox).Text = Name
                Shown.AcceptButton.PerformClick()
            End Sub
    End Sub

    ''' <summary>
    ''' Lets the message loop run until Done holds or the seconds have passed.
    ''' </summary>
    Friend Sub WaitFor(ByVal Done As Func(Of Boolean), ByVal Seconds As Integer)
        Dim Limit As Date = Now.AddSeconds(Seconds)
        Do Until Done() Or Now > Limit
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    Private Sub StartThread()
        Dim WorkDir As String = Path.Combine(Path.GetTempPath(), "ltboot-tests-" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(WorkDir)
        For Each Name As String In {"device.inf", "bootloader.inf", "startup.inf"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Name), Path.Combine(WorkDir, Name), True)
        Next
        Directory.SetCurrentDirectory(WorkDir)

        Dim Ready As New Threading.ManualResetEvent(False)
        Dim Thread As New Threading.Thread(Sub()
                                               Host = New Form()
                                               Dim Handle As IntPtr = Host.Handle
                                               Dim Closer As New Timer With {.Interval = 100, .Enabled = True}
                                               AddHandler Closer.Tick, AddressOf CloseDialogs
                                               Ready.Set()
                                               Application.Run()
                                           End Sub)
        Thread.SetApartmentState(Threading.ApartmentState.STA)
        Thread.IsBackground = True
        Thread.Start()
        Ready.WaitOne()
    End Sub

    Private Sub CloseDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each Dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Dim Action As Action(Of Form) = Nothing
            If Dialog Is Host Or Not Dialog.Visible Or Answering.Contains(Dialog) Then Continue For
            If Answers.TryGetValue(Dialog.GetType(), Action) Then
                Answers.Remove(Dialog.GetType())
                Answering.Add(Dialog)
                Dialog.BeginInvoke(New MethodInvoker(Sub()
                                                         Action(Dialog)
                                                         Answering.Remove(Dialog)
                                                     End Sub))
            ElseIf Dialog.Modal Then
                Dialogs.Add(Dialog.Text)
                Dialog.Close()
            End If
        Next
    End Sub
End Module

<CollectionDefinition("GUI")>
Public Class GuiCollection
    Implements ICollectionFixture(Of GuiWindow)
End Class

''' <summary>
''' Closes the main window once every test of the collection has run.
''' </summary>
Public Class GuiWindow
    Implements IDisposable

    Sub Dispose() Implements IDisposable.Dispose
        Finish()
    End Sub
End Class

''' <summary>
''' The device stand-in of stubs/, started on its own virtual port and stopped on Dispose.
''' </summary>
Friend Class StandIn
    Implements IDisposable
    Private ReadOnly Device As Process

    Sub New(ByVal Port As String, ByVal ParamArray Options() As String)
        Dim Program As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DeviceStandIn.exe")
        Device = Process.Start(New ProcessStartInfo("mono", """" & Program & """ --port " & Port & " " & String.Join(" ", Options)) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        Device.StandardOutput.ReadLine()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Device.StandardInput.Close()
        Device.WaitForExit(5000)
    End Sub
End Class

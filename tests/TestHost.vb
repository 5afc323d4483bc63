Imports System.Collections.Concurrent
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports meldarix

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test body on one UI thread (the program's default form instances and Mono's message
''' queues belong to the thread that made them), starts the main window on a fresh data folder and
''' answers the modal dialogs the program opens.
''' </summary>
Module TestHost
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private UiThread As Thread
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Handled As New Dictionary(Of Form, Date)
    Private Failure As Exception
    Private WithEvents Poll As System.Windows.Forms.Timer
    ''' <summary>Texts of the message boxes shown, and the captions of unexpected modal forms.</summary>
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Unexpected As New List(Of String)
    Public Data As String

    ''' <summary>The program's default form instances (Form1, Form3, …) as its own code names them.</summary>
    Public Function Forms() As meldarix.My.MyProject.MyForms
        Return meldarix.My.MyProject.Forms
    End Function

    Public Sub UI(body As Action)
        If UiThread Is Nothing Then
            UiThread = New Thread(Sub()
                                      For Each a In Work.GetConsumingEnumerable()
                                          a()
                                      Next
                                  End Sub)
            UiThread.IsBackground = True
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
            ' Forms left undisposed would be finalized when the runner unloads the tests' domain, and
            ' Mono's finalizers of tool strip controls fail there.
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() UI(AddressOf CloseAll)
        End If
        Dim err As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Try
                         If Poll Is Nothing Then
                             Poll = New System.Windows.Forms.Timer() With {.Interval = 50}
                             Poll.Start()
                         End If
                         Failure = Nothing
                         body()
                         If Failure IsNot Nothing Then err = Failure
                     Catch ex As Exception
                         err = If(Failure, ex)
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        done.Wait()
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ''' <summary>Queues what to do with the next modal forms, in order.</summary>
    Public Sub Answer(ParamArray actions() As Action(Of Form))
        For Each a In actions
            Answers.Enqueue(a)
        Next
    End Sub

    ''' <summary>Presses the button of a message box (or closes a dialog) with this result.</summary>
    Public Function Press(result As DialogResult) As Action(Of Form)
        Return Sub(f)
                   For Each b In AllControls(f).OfType(Of Button)()
                       If b.DialogResult = result Then b.PerformClick() : Return
                   Next
                   f.DialogResult = result
               End Sub
    End Function

    Public Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>Calls a control's own protected On… method, for events that have no PerformClick.</summary>
    Public Sub Raise(target As Object, handler As String, e As EventArgs)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>Runs the body with Shift held, as Mono's X11 keyboard reports it to Control.ModifierKeys.</summary>
    Public Sub WithShift(body As Action)
        Dim kb = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("Keyboard", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim state = CType(kb.GetType().GetField("key_state_table", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(kb), Byte())
        state(Keys.ShiftKey) = &H80
        Try
            body()
        Finally
            state(Keys.ShiftKey) = 0
        End Try
    End Sub

    Private Sub Poll_Tick(sender As Object, e As EventArgs) Handles Poll.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            If Handled.ContainsKey(f) Then
                If (Date.Now - Handled(f)).TotalSeconds > 20 Then f.Close() : Unexpected.Add("left open: " & f.Text)
                Continue For
            End If
            Handled.Add(f, Date.Now)
            AddHandler f.VisibleChanged, Sub() If Not f.Visible Then Handled.Remove(f)
            Dim text = TryCast(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f), String)
            Messages.Add(If(text, f.Text))
            If Answers.Count = 0 Then
                Unexpected.Add(If(text, f.Text))
                f.DialogResult = DialogResult.Cancel
                Continue For
            End If
            ' Run outside the tick, so that an answer may itself open a modal dialog.
            Dim answer = Answers.Dequeue()
            f.BeginInvoke(New Action(Sub()
                                         Try
                                             answer(f)
                                         Catch ex As Exception
                                             If Failure Is Nothing Then Failure = ex
                                             f.Close()
                                         End Try
                                     End Sub))
        Next
    End Sub

    ''' <summary>Pumps messages until the condition holds or the time is up; returns the condition.</summary>
    Public Function WaitFor(condition As Func(Of Boolean), Optional ms As Integer = 5000) As Boolean
        Dim sw = Stopwatch.StartNew()
        Do Until condition()
            If sw.ElapsedMilliseconds > ms Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>Closes every window, clears the program's state and settings, copies the shipped data
    ''' folder to a new temporary one, and shows the main window on it as the program starts it.</summary>
    Public Function StartMain(Optional settings As Dictionary(Of String, String) = Nothing, Optional prepare As Action = Nothing) As Form1
        CloseAll()
        Answers.Clear() : Handled.Clear() : Messages.Clear() : Unexpected.Clear()
        For Each fld In GetType(Form1).Assembly.GetType("meldarix.Module1").GetFields(BindingFlags.Public Or BindingFlags.Static)
            Dim v = fld.GetValue(Nothing)
            If TypeOf v Is Array Then
                fld.SetValue(Nothing, Array.CreateInstance(fld.FieldType.GetElementType(), CType(v, Array).Length))
            ElseIf fld.FieldType.IsValueType Then
                fld.SetValue(Nothing, Activator.CreateInstance(fld.FieldType))
            Else
                fld.SetValue(Nothing, Nothing)
            End If
        Next
        Dim forms = meldarix.My.MyProject.Forms
        If Data IsNot Nothing Then Directory.Delete(Data, True)
        Data = Path.Combine(Path.GetTempPath(), "meldarix-" & Guid.NewGuid().ToString("N"))
        CopyTree(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data"), Data)
        Try
            DeleteSetting("chouri")
        Catch ex As ArgumentException
        End Try
        SaveSetting("chouri", "reg", "data", Data)
        If settings IsNot Nothing Then
            For Each kv In settings
                SaveSetting("chouri", "reg", kv.Key, kv.Value)
            Next
        End If
        If prepare IsNot Nothing Then prepare()
        Dim main = forms.Form1
        main.Show()
        WaitFor(Function() main.IsDisposed OrElse (TWebBrowser IsNot Nothing AndAlso TWebBrowser.ReadyState = WebBrowserReadyState.Complete))
        Return main
    End Function

    Private Sub CloseAll()
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Dim forms = meldarix.My.MyProject.Forms
        For Each p In forms.GetType().GetProperties().Where(Function(x) GetType(Form).IsAssignableFrom(x.PropertyType))
            p.SetValue(forms, Nothing)
        Next
    End Sub

    Public Sub CopyTree(from As String, dest As String)
        Directory.CreateDirectory(dest)
        For Each d In Directory.GetDirectories(from, "*", SearchOption.AllDirectories)
            Directory.CreateDirectory(d.Replace(from, dest))
        Next
        For Each f In Directory.GetFiles(from, "*", SearchOption.AllDirectories)
            File.Copy(f, f.Replace(from, dest), True)
        Next
    End Sub
End Module

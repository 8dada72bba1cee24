Imports System.Reflection
Imports System.Threading
Imports WindowsApplication1

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's main window on one UI thread with its own message loop, as the program
''' does, and answers the dialogs that its handlers open.
''' </summary>
Module Ui
    Private Pump As Form
    Private ReadOnly Lock As New Object

    ''' <summary>What the main window showed right after it opened: header row, commands, chart points (x, y) and name.</summary>
    Public Opened As (Header As String(), Commands As String(), Points As Double(), Name As String)

    ''' <summary>The main window, made and shown as My.Application makes it: the default instance.</summary>
    Function Main() As MainForm
        SyncLock Lock
            If Pump Is Nothing Then
                ' The program's resources name System.Resources.Extensions 4.0.0.0, which its
                ' .exe.config redirects to the shipped version; the test runner has no such redirect.
                AddHandler AppDomain.CurrentDomain.AssemblyResolve, Function(s, a) If(a.Name.StartsWith("System.Resources.Extensions,"), Assembly.LoadFrom(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(MainForm).Assembly.Location), "System.Resources.Extensions.dll")), Nothing)
                Dim ready As New ManualResetEventSlim()
                Dim t As New Thread(Sub()
                                        Pump = New Form With {.ShowInTaskbar = False, .Opacity = 0}
                                        Dim unused As IntPtr = Pump.Handle
                                        ready.Set()
                                        Application.Run(Pump)
                                    End Sub)
                t.SetApartmentState(ApartmentState.STA)
                t.IsBackground = True
                t.Start()
                ready.Wait()
                ' Windows left to the finalizers at exit crash Mono's X11 driver, so they go first.
                AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Run(Sub()
                                                                             For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                                                                 f.Dispose()
                                                                             Next
                                                                         End Sub)
                Run(Sub()
                        Dim m As MainForm = WindowsApplication1.My.MyProject.Forms.MainForm
                        m.Show()
                        Opened = (Enumerable.Range(0, 6).Select(Function(c) CStr(m.DataGridView1(c, 0).Value)).ToArray(),
                                  m.ComboBox1.Items.Cast(Of String)().ToArray(),
                                  m.Chart1.Series("Table1").Points.SelectMany(Function(p) {p.XValue, p.YValues(0)}).ToArray(),
                                  m.Chart1.Titles("Name").Text)
                    End Sub)
            End If
        End SyncLock
        Return Run(Function() WindowsApplication1.My.MyProject.Forms.MainForm)
    End Function

    Sub Run(ByVal action As Action)
        Pump.Invoke(action)
    End Sub

    Function Run(Of T)(ByVal action As Func(Of T)) As T
        Return DirectCast(Pump.Invoke(action), T)
    End Function

    ''' <summary>Calls one of the main window's own (private) handlers or methods.</summary>
    Sub Handler(ByVal name As String, ParamArray args As Object())
        Dim m As MethodInfo = GetType(MainForm).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Run(Sub() m.Invoke(Main(), args))
    End Sub

    ''' <summary>Sets one of the main window's private fields.</summary>
    Sub SetField(ByVal name As String, ByVal value As Object)
        Run(Sub() GetType(MainForm).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Main(), value))
    End Sub

    ''' <summary>Waits, with the message loop running, until the condition holds.</summary>
    Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 10)
        Dim limit As Date = Now.AddSeconds(seconds)
        While Not Run(condition)
            If Now > limit Then Throw New TimeoutException("condition not met")
            Thread.Sleep(50)
        End While
    End Sub

    ''' <summary>
    ''' When a window whose caption is <paramref name="caption"/> (or, for Nothing, any new window) opens, does <paramref name="act"/>
    ''' on it (on the UI thread); then clicks its button captioned <paramref name="button"/>, or, for
    ''' Nothing, closes it.
    ''' </summary>
    Sub Answer(ByVal caption As String, ByVal button As String, Optional ByVal act As Action(Of Form) = Nothing)
        Run(Sub()
                Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
                Dim poll As New System.Windows.Forms.Timer With {.Interval = 50}
                Dim limit As Date = Now.AddSeconds(10)
                AddHandler poll.Tick, Sub()
                                          If Now > limit Then poll.Stop()
                                          For Each f As Form In Application.OpenForms
                                              If f.Visible AndAlso If(caption Is Nothing, Not before.Contains(f), f.Text = caption) Then
                                                  poll.Stop()
                                                  If act IsNot Nothing Then act(f)
                                                  If button Is Nothing Then f.Close() Else Click(f, button)
                                                  Exit For
                                              End If
                                          Next
                                      End Sub
                poll.Start()
            End Sub)
    End Sub

    ''' <summary>Answers the next file dialog with <paramref name="path"/> and its button <paramref name="button"/>.</summary>
    Sub AnswerFile(ByVal path As String, ByVal button As String)
        Answer(Nothing, button, Sub(f) Find(Of ComboBox)(f).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path)
    End Sub

    Function Find(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(DirectCast(c, T))
            found.AddRange(Find(Of T)(c))
        Next
        Return found
    End Function

    Private Sub Click(ByVal parent As Control, ByVal caption As String)
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = caption Then
                DirectCast(c, Button).PerformClick()
                Return
            End If
            Click(c, caption)
        Next
    End Sub

    ''' <summary>Starts a new log with File > New, past its prompt.</summary>
    Sub Fresh()
        SetField("FirstClear", CByte(0))
        Run(Sub() Main().NewStripMenuItem.PerformClick())
    End Sub

    ''' <summary>The folder that holds src/, stubs/ and tests/.</summary>
    Function Root() As String
        Return IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Ui).Assembly.Location), "..", "..", "..", ".."))
    End Function

    ''' <summary>Logs one reading as Timer3_Tick does once the balance has sent it during a run.</summary>
    Sub Log(ByVal reading As String)
        SetField("FirstClear", CByte(1))
        SetField("RecvDat", reading)
        SetField("Recv_Flag", True)
        SetField("FirstDelete", CByte(1))
        Handler("Timer3_Tick", Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>The rows of Table1 as text, the header row first.</summary>
    Function Rows() As List(Of String())
        Return Run(Function() Main().DataSet1.Tables("Table1").Rows.Cast(Of DataRow)().Select(Function(r) r.ItemArray.Select(Function(v) v.ToString()).ToArray()).ToList())
    End Function
End Module

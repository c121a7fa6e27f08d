' Test helper: drives the program on one UI thread (My.Forms default instances belong to the thread
' that made them) and answers the modal boxes that it opens.
Imports System.Reflection
Imports System.Linq
Imports System.Threading

Friend Module Ui

    ''' <summary>Every box answered during the last Run: its title, then its message for a MsgBox.</summary>
    Friend ReadOnly Seen As New List(Of String)

    ''' <summary>The boxes answered when the main window was first shown.</summary>
    Friend StartSeen As String = ""

    Private ReadOnly Marshal As Control = StartUiThread()
    Private driveFailure As Exception

    Private Function StartUiThread() As Control
        Dim made As Control = Nothing
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                made = New Control()
                                made.CreateControl()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
        ' Mono aborts a UI thread that is still running at exit, which fails the run.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                            made.Invoke(New MethodInvoker(AddressOf Application.ExitThread))
                                                            t.Join(5000)
                                                        End Sub
        Return made
    End Function

    ''' <summary>Runs action on the UI thread; each modal box that opens meanwhile gets the next answer, in order.</summary>
    Friend Sub Run(ByVal action As Action, ParamArray ByVal answers() As Action(Of Form))
        Dim failure As Exception = Nothing
        Marshal.Invoke(New MethodInvoker(Sub()
                                             Try
                                                 RunHere(action, answers)
                                             Catch ex As Exception
                                                 failure = ex
                                             End Try
                                         End Sub))
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>As Run, for a box that Mono may raise more than once: the answers are used as far as boxes come.</summary>
    Friend Sub RunTolerant(ByVal action As Action, ParamArray ByVal answers() As Action(Of Form))
        Marshal.Invoke(New MethodInvoker(Sub() RunHere(action, answers, False)))
    End Sub

    ''' <summary>Shows the main window as the program starts (the trial notice answered OK) and returns it.</summary>
    Friend Function Start() As frmMain
        Dim main As frmMain = Nothing
        ' The first start copies BarCode from beside the exe, which here is the test runner's folder.
        Dim barCode As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "MQ SolmeLor", "HpcMakerEx", "BarCode")
        If Not Directory.Exists(barCode) Then My.Computer.FileSystem.CopyDirectory(Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "BarCode"), barCode)
        Marshal.Invoke(New MethodInvoker(Sub()
                                             RunHere(Sub()
                                                         main = HpcMakerEx.My.MyProject.Forms.frmMain
                                                         If Not main.Visible Then main.Show()
                                                         ' The splash keeps the window disabled for its two seconds.
                                                         Dim until As Date = Now.AddSeconds(10)
                                                         Do While Not main.Enabled AndAlso Now < until
                                                             Application.DoEvents()
                                                             Thread.Sleep(20)
                                                         Loop
                                                     End Sub, {Reply(DialogResult.OK)}, False)
                                             If main.Visible AndAlso StartSeen = "" Then StartSeen = String.Join("|", Seen)
                                         End Sub))
        Return main
    End Function

    Private Sub RunHere(ByVal action As Action, ByVal answers() As Action(Of Form), Optional ByVal strict As Boolean = True)
        Dim queue As New Queue(Of Action(Of Form))(answers)
        Dim answered As New HashSet(Of Form)
        Dim unexpected As String = Nothing
        Seen.Clear()
        Using timer As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms
                        If f.Modal AndAlso f.Visible AndAlso Not answered.Contains(f) Then
                            answered.Add(f)
                            ' A dialog shown again (ShowDialog keeps the instance) counts as a new box.
                            Dim hidden As EventHandler = Nothing
                            hidden = Sub()
                                         If f.Visible Then Exit Sub
                                         answered.Remove(f)
                                         RemoveHandler f.VisibleChanged, hidden
                                     End Sub
                            AddHandler f.VisibleChanged, hidden
                            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                            Seen.Add(f.Text & If(text Is Nothing, "", ": " & CStr(text.GetValue(f))))
                            If queue.Count = 0 Then
                                unexpected = Seen(Seen.Count - 1)
                                f.DialogResult = DialogResult.Cancel
                            Else
                                queue.Dequeue()(f)
                            End If
                            Exit For
                        End If
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        If driveFailure IsNot Nothing Then
            Dim ex As Exception = driveFailure
            driveFailure = Nothing
            Throw New Exception("in a dialog: " & ex.Message, ex)
        End If
        If strict AndAlso unexpected IsNot Nothing Then Throw New InvalidOperationException("unexpected box: " & unexpected)
        If strict Then Assert.Empty(queue)
    End Sub

    ''' <summary>An answer that works the box after the tick that found it, so the boxes it opens get answered too.</summary>
    Friend Function Drive(ByVal work As Action(Of Form)) As Action(Of Form)
        Return Sub(f) f.BeginInvoke(New MethodInvoker(Sub()
                                                          Try
                                                              work(f)
                                                          Catch ex As Exception
                                                              ' Thrown here it would stop the UI thread; the Run reports it instead.
                                                              driveFailure = ex
                                                              f.Close()
                                                          End Try
                                                      End Sub))
    End Function

    ''' <summary>An answer to an open or save file dialog: types the path and presses its Open or Save button.</summary>
    Friend Function ChooseFile(ByVal fileName As String) As Action(Of Form)
        Return Drive(Sub(f)
                         f.Controls.OfType(Of ComboBox)()(1).Text = fileName
                         f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                     End Sub)
    End Function

    ''' <summary>Calls a method the program or a control keeps to itself: an event raiser (OnClick, OnEnter, ...) or a routine like GetTrialDate.</summary>
    Friend Sub Raise(ByVal target As Object, ByVal name As String, ParamArray ByVal args() As Object)
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Sub

    ''' <summary>An answer to dlgPalete: clicks swatch n (4 x 4 x 4 levels of red, green, blue in that order) and OK.</summary>
    Friend Function PickSwatch(ByVal n As Integer) As Action(Of Form)
        Return Sub(f)
                   Dim p = DirectCast(f, dlgPalete)
                   Raise(p.FlowLayoutPanel1.Controls(n), "OnClick", EventArgs.Empty)
                   p.OK_Button.PerformClick()
               End Sub
    End Function

    ''' <summary>A sheet as a browser reads it: its bytes decoded under the charset that it declares.</summary>
    Friend Function Sheet(ByVal file As String) As String
        Dim bytes() As Byte = IO.File.ReadAllBytes(file)
        Dim charset As String = Text.RegularExpressions.Regex.Match(Text.Encoding.ASCII.GetString(bytes), "charset=([\w-]+)").Groups(1).Value
        Return Text.Encoding.GetEncoding(charset).GetString(bytes)
    End Function

    ''' <summary>What the control shows on the screen, after a refresh (X draws a moment later).</summary>
    Friend Function Shot(ByVal c As Control) As Drawing.Bitmap
        c.Refresh() : Application.DoEvents() : Thread.Sleep(300) : Application.DoEvents()
        Dim b As New Drawing.Bitmap(c.ClientSize.Width, c.ClientSize.Height)
        Using g As Drawing.Graphics = Drawing.Graphics.FromImage(b)
            g.CopyFromScreen(c.PointToScreen(Drawing.Point.Empty), Drawing.Point.Empty, b.Size)
        End Using
        Return b
    End Function

    ''' <summary>An answer that closes the box with this result (a MsgBox button, or OK/Cancel).</summary>
    Friend Function Reply(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function
End Module

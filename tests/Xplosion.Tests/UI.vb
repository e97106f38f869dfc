Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once, as its own start does (My.Application.Run on a thread of its own),
''' and runs each test's steps on that thread, where the main form and its default instances live.
''' </summary>
Friend Module UI
    Friend ReadOnly Main As Global.Xplosion.Xplosion
    ''' <summary>What the main form showed when it had loaded: whose turn, the number of available moves and the checked buttons.</summary>
    Friend ReadOnly AtStart As List(Of String)

    Sub New()
        ' A first start: no settings saved by an earlier run of the tests.
        Dim Local As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        For Each Folder In IO.Directory.GetDirectories(Local).SelectMany(Function(d) IO.Directory.GetDirectories(d, "Xplosion.Tests*"))
            IO.Directory.Delete(Folder, True)
        Next
        Dim Starter As New Thread(Sub() Global.Xplosion.My.MyProject.Application.Run(New String() {}))
        Starter.SetApartmentState(ApartmentState.STA)
        Starter.IsBackground = True
        Starter.Start()
        Dim Deadline As Date = Now.AddSeconds(30)
        Do While Now < Deadline
            Dim Shown = Application.OpenForms.OfType(Of Global.Xplosion.Xplosion)().FirstOrDefault()
            ' The form's Load runs once its window is shown; the board is set up when the list is filled.
            Dim Loaded As Boolean = False
            Dim Seen As New List(Of String)
            If Shown IsNot Nothing AndAlso Shown.IsHandleCreated Then
                Shown.Invoke(Sub()
                                 Loaded = Shown.cmbselectveld.Items.Count > 0
                                 Seen.Add(Shown.play_group.Text)
                                 Seen.Add(CStr(Shown.cmbselectveld.Items.Count))
                                 Seen.AddRange(From Button In {Shown.group_opponent, Shown.group_response, Shown.group_speed}.SelectMany(Function(g) g.Controls.OfType(Of RadioButton)()) Where Button.Checked Select Button.Name)
                             End Sub)
            End If
            If Loaded Then
                AtStart = Seen
                Main = Shown
                Exit Do
            End If
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>Runs the steps on the program's thread; a step that never returns fails the test.</summary>
    Friend Sub Run(Steps As Action)
        Dim Running As IAsyncResult = Main.BeginInvoke(Steps)
        If Not Running.AsyncWaitHandle.WaitOne(120000) Then Throw New TimeoutException("The program did not return to its window.")
        Main.EndInvoke(Running)
    End Sub

    ''' <summary>
    ''' Runs the steps and answers each dialog they open, in turn, as given. Returns each dialog's
    ''' caption and message.
    ''' </summary>
    Friend Function Answering(Steps As Action, ParamArray Answers As Action(Of Form)()) As List(Of String)
        Dim Shown As New List(Of String)
        Dim Handled As New List(Of Form)
        Dim Failed As Exception = Nothing
        Run(Sub()
                Dim Watcher As New System.Windows.Forms.Timer With {.Interval = 20}
                AddHandler Watcher.Tick,
                    Sub()
                        For Each Box In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Modal AndAlso Not Handled.Contains(f)).ToList()
                            If Handled.Count >= Answers.Length Then Exit For
                            Handled.Add(Box)
                            Dim Message = Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                            Shown.Add(Box.Text & ": " & If(Message Is Nothing, "", CStr(Message.GetValue(Box))))
                            Dim Answer = Answers(Handled.Count - 1)
                            ' Answered from the message loop, so that a dialog the answer opens is seen too.
                            Main.BeginInvoke(Sub()
                                                 Try
                                                     Answer(Box)
                                                 Catch Failure As Exception
                                                     Failed = If(Failed, Failure)
                                                     Box.Close()
                                                 End Try
                                             End Sub)
                        Next
                    End Sub
                Watcher.Start()
                Try
                    Steps()
                Finally
                    Watcher.Dispose()
                End Try
            End Sub)
        If Failed IsNot Nothing Then Throw New Exception("An answer to a dialog failed.", Failed)
        Return Shown
    End Function

    ''' <summary>An answer that clicks the dialog's button with this text.</summary>
    Friend Function Click(Text As String) As Action(Of Form)
        Return Sub(Box) Box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = Text).PerformClick()
    End Function

    ''' <summary>
    ''' Raises a mouse event of a square as the pointer does: a button goes to what lies on top
    ''' at that point of the square.
    ''' </summary>
    Friend Sub Mouse(Square As String, Raise As String, e As EventArgs)
        Dim Box As Control = Main.Controls.OfType(Of PictureBox)().First(Function(p) CStr(p.Tag) = Square)
        If TypeOf e Is MouseEventArgs Then Box = If(Box.GetChildAtPoint(CType(e, MouseEventArgs).Location), Box)
        Send(Box, Raise, e)
    End Sub

    ''' <summary>Raises an event of a control through its protected On.. method, as its window does.</summary>
    Friend Sub Send(Target As Control, Raise As String, e As EventArgs)
        GetType(Control).GetMethod(Raise, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {e})
    End Sub

    ''' <summary>
    ''' Starts a new game against the opponent with no delays, the board empty and White to move.
    ''' </summary>
    Friend Sub NewGame(Opponent As RadioButton)
        Run(Sub()
                Main.rb_immediate.Checked = True
                Main.rb_immediate_response.Checked = True
                Global.Xplosion.GameState.GameInProgress = False
                Global.Xplosion.GameState.Autoplay = False
                Main.btn_new_game.PerformClick()
                Opponent.Checked = True
            End Sub)
    End Sub

    ''' <summary>Picks each square in "Available moves" and clicks "Move to ..", in turn.</summary>
    Friend Sub Play(ParamArray Squares As String())
        For Each Square In Squares
            Main.cmbselectveld.SelectedItem = Square
            Main.btn_make_move.PerformClick()
        Next
    End Sub

    ''' <summary>The owner and the stones of a square.</summary>
    Friend Function Field(Square As String) As String
        Dim Veld = Global.Xplosion.GameState.MatrixPos(Global.Xplosion.MainMod.MatrixPos4KwadrantMember(Square))
        Return Veld.Kleur & " " & Veld.Waarde
    End Function
End Module

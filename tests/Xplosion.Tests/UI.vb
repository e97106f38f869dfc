Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once, as its own start does (My.Application.Run on a thread of its own),
''' and runs each test's steps on that thread, where the main form and its default instances live.
''' </summary>
Friend Module UI
    Friend ReadOnly Main As Global.Xplosion.Xplosion

    Sub New()
        Dim Config As String = Configuration.ConfigurationManager.OpenExeConfiguration(Configuration.ConfigurationUserLevel.PerUserRoamingAndLocal).FilePath
        If IO.File.Exists(Config) Then IO.File.Delete(Config)
        Dim Starter As New Thread(Sub() Global.Xplosion.My.MyProject.Application.Run(New String() {}))
        Starter.SetApartmentState(ApartmentState.STA)
        Starter.IsBackground = True
        Starter.Start()
        Dim Deadline As Date = Now.AddSeconds(30)
        Do While Now < Deadline
            Dim Shown = Application.OpenForms.OfType(Of Global.Xplosion.Xplosion)().FirstOrDefault()
            ' The form's Load runs once its window is shown; the board is set up when the list is filled.
            Dim Loaded As Boolean = False
            If Shown IsNot Nothing AndAlso Shown.IsHandleCreated Then Shown.Invoke(Sub() Loaded = Shown.cmbselectveld.Items.Count > 0)
            If Loaded Then
                Main = Shown
                Exit Do
            End If
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>Runs the steps on the program's thread.</summary>
    Friend Sub Run(Steps As Action)
        Main.Invoke(Steps)
    End Sub

    ''' <summary>
    ''' Runs the steps on the program's thread and answers each message box they raise, in turn,
    ''' with the given buttons. Returns the captions of the message boxes that were answered.
    ''' </summary>
    Friend Function Answering(Steps As Action, ParamArray Buttons As String()) As List(Of String)
        Dim Captions As New List(Of String)
        Main.Invoke(Sub()
                        Dim Clicker As New System.Windows.Forms.Timer With {.Interval = 100}
                        AddHandler Clicker.Tick,
                            Sub()
                                For Each Box As Form In Application.OpenForms.OfType(Of Form)().ToList()
                                    If Box Is Main OrElse Not Box.Modal OrElse Captions.Count >= Buttons.Length Then Continue For
                                    Dim Answer As Button = Box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = Buttons(Captions.Count))
                                    If Answer Is Nothing Then Continue For
                                    Captions.Add(Box.Text)
                                    Answer.PerformClick()
                                Next
                            End Sub
                        Clicker.Start()
                        Try
                            Steps()
                        Finally
                            Clicker.Dispose()
                        End Try
                    End Sub)
        Return Captions
    End Function

    ''' <summary>Starts a new game with no game running, the board empty and White to move.</summary>
    Friend Sub NewGame(Opponent As RadioButton)
        Run(Sub()
                Global.Xplosion.GameState.GameInProgress = False
                Opponent.Checked = True
                Main.btn_new_game.PerformClick()
            End Sub)
    End Sub
End Module

Imports System.Threading

''' <summary>
''' Runs the program's windows on one thread with its own message loop, as the program does, and
''' answers every message box it raises, keeping the text in Messages.
''' </summary>
Friend Module Ui

    Public ReadOnly Messages As New List(Of String)

    ''' <summary>The program's default form instances, which live on the program's thread.</summary>
    Public ReadOnly Property Forms As TelvaRel.My.MyProject.MyForms
        Get
            Return TelvaRel.My.MyProject.Forms
        End Get
    End Property
    Private host As Form
    Private answerer As Windows.Forms.Timer

    Private Sub EnsureThread()
        If host IsNot Nothing Then Return
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                host = New Form With {.ShowInTaskbar = False}
                                Dim h = host.Handle
                                answerer = New Windows.Forms.Timer With {.Interval = 100}
                                AddHandler answerer.Tick, AddressOf AnswerMessageBoxes
                                answerer.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ready.WaitOne()
    End Sub

    Private Sub AnswerMessageBoxes(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                f.DialogResult = DialogResult.OK
            End If
        Next
    End Sub

    ''' <summary>Runs the action on the program's thread and waits for it, events included.</summary>
    Public Sub Run(action As Action)
        EnsureThread()
        host.Invoke(action)
        host.Invoke(New Action(AddressOf Application.DoEvents))
    End Sub

    Public Function [Get](Of T)(f As Func(Of T)) As T
        Dim result As T
        Run(Sub() result = f())
        Return result
    End Function

    Public ReadOnly Property UserFolder As String
        Get
            Return IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Cyvibex-Pro 12.1")
        End Get
    End Property

    Public Function Shown(name As String) As Boolean
        Return [Get](Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.Name = name AndAlso f.Visible))
    End Function

    ''' <summary>Cell (row, col) of a shipped table, e.g. Cell("Ftbw/45ElbowSTD.csv", 16, 6).</summary>
    Public Function Cell(file As String, row As Integer, col As Integer) As String
        Return IO.File.ReadAllLines(IO.Path.Combine(AppContext.BaseDirectory, "Database", file))(row - 1).Split(","c)(col - 1)
    End Function

    Public Function Num(file As String, row As Integer, col As Integer) As Double
        Return Double.Parse(Cell(file, row, col), Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Function Label(n As Integer) As String
        Return [Get](Function() Forms.frmCyvibex.Controls("Label" & n).Text)
    End Function

    ''' <summary>Line n of the tab's settings file as the program saved it.</summary>
    Public Function Saved(tab As String, n As Integer) As String
        Return IO.File.ReadAllLines(IO.Path.Combine(UserFolder, tab & ".set"))(n - 1)
    End Function

    ''' <summary>
    ''' The table cells the drawing prints: its values and texts from table 1 (DXF colours 5 and 2)
    ''' and its values from table 2 (colour 6).
    ''' </summary>
    Public Function Printed() As List(Of String)
        Return [Get](Function()
                         Dim cells As New List(Of String)
                         For i = 1 To CInt(lc) - 1
                             Dim col = CInt(Math.Abs(Val(lineMem(i, 4)) - Val(lineMem(i, 2))))
                             If lineMem(i, 6) = "1" Or lineMem(i, 6) = "6" Then cells.Add(ActiveDba(1, MainSize, col))
                             If lineMem(i, 6) = "99" Then cells.Add(ActiveDba(2, MainSize, col))
                         Next
                         Return cells
                     End Function)
    End Function

    Public Function PrintedNumbers() As List(Of Double)
        Return Printed().Select(Function(p) Val(p)).ToList()
    End Function

    ''' <summary>
    ''' A new start of the program, as a new process makes it: its windows closed, the StartUp
    ''' flag unset, then the splash window that begins every start. The user's files stay.
    ''' </summary>
    Public Sub Restart()
        Run(AddressOf CloseAll)
        Messages.Clear()
        StartUp = Nothing
        Run(Sub() Forms.frmNewSplash.Show())
    End Sub

    Private Sub CloseAll()
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f IsNot host Then f.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' A start of a new user: the user folder and install date gone (or the install date set that
    ''' many days back) before the start.
    ''' </summary>
    Public Sub FreshStart(Optional installedDaysAgo As Integer = -1)
        Run(Sub()
                CloseAll()
                If IO.Directory.Exists(UserFolder) Then IO.Directory.Delete(UserFolder, True)
                If GetSetting("Pdp121", "Settings", "Size") <> "" Then DeleteSetting("Pdp121")
                If installedDaysAgo >= 0 Then SaveSetting("Pdp121", "Settings", "Size", CStr(Today.AddDays(-installedDaysAgo)))
            End Sub)
        Restart()
    End Sub

    ''' <summary>A fresh start and Continue trial: the main window on its first sheet.</summary>
    Public Sub StartTrial()
        FreshStart()
        Run(Sub() Forms.frmNewStartup.Button1.PerformClick())
    End Sub

End Module

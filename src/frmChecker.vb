''' <summary>
''' Steps the main form through every value of each parameter the current tab depends on, one
''' parameter at a time. Load splits ChkType on underscores into a queue, so "U_C_Z" does units,
''' then ASME class, then size. NextCheck takes the next letter and calls its scroll routine. Each
''' timer tick sets one value from its menu array and calls Stepped, which after the last value
''' stops that timer and calls NextCheck, chaining the parameters in order.
''' </summary>
Public Class frmChecker

    ''' <summary>
    ''' The letters of the tab's ChkType name the parameters to step through, one after another:
    ''' U units, F face, C ASME class, S schedule, Z size, A API rating, R rating, D DIN class,
    ''' T BS table, V valve class, M small size.
    ''' </summary>
    Private Checks As New Queue(Of String)

    Private Sub frmChecker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each Letter As String In Split(ChkType, "_")
            Checks.Enqueue(Letter)
        Next
        NextCheck()
    End Sub

    ''' <summary>
    ''' Only one letter is taken per call, and the next is taken when a timer finishes. An empty
    ''' queue ends the run. A letter with no Case is dequeued and starts nothing, so later letters
    ''' stay queued.
    ''' </summary>
    Private Sub NextCheck()
        If Checks.Count = 0 Then Exit Sub
        Select Case Checks.Dequeue()
            Case "U" : ScrollThroughUnits()
            Case "F" : ScrollThroughFaceType()
            Case "C" : ScrollThroughASMEClass()
            Case "S" : ScrollThroughSchedule()
            Case "Z" : ScrollThroughSize()
            Case "A" : ScrollThroughAPIRating()
            Case "R" : ScrollThroughRating()
            Case "D" : ScrollThroughDINClass()
            Case "T" : ScrollThroughTableClass()
            Case "V" : ScrollThroughValveClass()
            Case "M" : ScrollThroughSmallSize()
        End Select
    End Sub

    ''' <summary>
    ''' Shows the value just set, and after the last one stops the timer and starts the next check.
    ''' </summary>
    Private Sub Stepped(ByVal Timer As Timer, ByRef Count As Object, ByVal Qty As Object)
        SaveSettings()
        Clicker()
        ' Count is compared before it is incremented, so the tick that sets the Qty-th value is
        ' the last, and the counter is left at Qty + 1. NextCheck runs before that increment.
        If Count = Qty Then
            Timer.Enabled = False
            NextCheck()
        End If
        Count = Count + 1
    End Sub

    Private Sub TimerUnits_Tick(sender As System.Object, e As System.EventArgs) Handles TimerUnits.Tick
        ' As in the settings form, SaveConfigs and LoadConfigs run before Stepped calls Clicker.
        Units = UnitsMenuItem(UnitCount)
        SaveConfigs()
        LoadConfigs()
        Stepped(TimerUnits, UnitCount, UnitsMenuItemQty)
    End Sub

    Private Sub TimerFaceType_Tick(sender As System.Object, e As System.EventArgs) Handles TimerFaceType.Tick
        Face = FaceMenuItem(FaceTypeCount)
        Stepped(TimerFaceType, FaceTypeCount, FaceMenuItemQty)
    End Sub

    Private Sub TimerASMEClass_Tick(sender As System.Object, e As System.EventArgs) Handles TimerASMEClass.Tick
        ASMEClass = ASMEClassMenuItem(ASMEClassCount)
        Stepped(TimerASMEClass, ASMEClassCount, AsmeClassMenuItemQty)
    End Sub

    Private Sub TimerAPIRating_Tick(sender As System.Object, e As System.EventArgs) Handles TimerAPIRating.Tick
        ' The API rating is stepped by index, not by menu text.
        APIRatingIndex = APIRatingCount
        Stepped(TimerAPIRating, APIRatingCount, APIRatingMenuItemQty)
    End Sub

    Private Sub TimerDINClass_Tick(sender As System.Object, e As System.EventArgs) Handles TimerDINClass.Tick
        DinClass = DinClassMenuItem(DINClassCount)
        Stepped(TimerDINClass, DINClassCount, DinClassMenuItemQty)
    End Sub

    Private Sub TimerTableClass_Tick(sender As System.Object, e As System.EventArgs) Handles TimerTableClass.Tick
        Table = TableMenuItem(TableClassCount)
        Stepped(TimerTableClass, TableClassCount, TableMenuItemQty)
    End Sub

    Private Sub TimerRating_Tick(sender As System.Object, e As System.EventArgs) Handles TimerRating.Tick
        Rating = RatingMenuItem(RatingCount)
        Stepped(TimerRating, RatingCount, RatingMenuItemQty)
    End Sub

    Private Sub TimerValveClass_Tick(sender As System.Object, e As System.EventArgs) Handles TimerValveClass.Tick
        ValveClass = ValveClassMenuItem(ValveClassCount)
        Stepped(TimerValveClass, ValveClassCount, ValveClassMenuItemQty)
    End Sub

    Private Sub TimerSchedule_Tick(sender As System.Object, e As System.EventArgs) Handles TimerSchedule.Tick
        Sch = SchMenuItem(ScheduleCount)
        Stepped(TimerSchedule, ScheduleCount, SchMenuItemQty)
    End Sub

    Private Sub TimerSize_Tick(sender As System.Object, e As System.EventArgs) Handles TimerSize.Tick
        ' CheckFlan1 decides when sizes are done. This tick moves to the next check only once
        ' TimerSize has been turned off.
        CheckFlan1()
        If Not TimerSize.Enabled Then NextCheck()
    End Sub

    Private Sub TimerSmallSize_Tick(sender As System.Object, e As System.EventArgs) Handles TimerSmallSize.Tick
        ' SmallSize is itself the ByRef counter, so each tick raises it by one until it reaches
        ' HigherLimit, which the tab routines set to MainSize.
        Stepped(TimerSmallSize, SmallSize, HigherLimit)
    End Sub

End Class

Imports TelvaRel.Module1

<Collection("Program")>
Public Class MaintenanceTests

    <Fact>
    Public Sub TheSizeScrollStepsTheSheetThroughItsSizesAndStopsAtTheLast()
        StartTrial()
        Dim seen As New List(Of String)
        Run(Sub()
                ' Every Label1 change records the text before its first inch mark, which is the
                ' size shown.
                AddHandler Forms.frmCyvibex.Label1.TextChanged, Sub(s, e) seen.Add(Split(Forms.frmCyvibex.Label1.Text, """")(0))
                ScrollThroughSize()
            End Sub)
        ' Polls for at most 150 x 200 ms = 30 s, until frmChecker's TimerSize stops.
        For wait = 1 To 150
            If Not [Get](Function() Forms.frmChecker.TimerSize.Enabled) Then Exit For
            Threading.Thread.Sleep(200)
        Next
        ' The expected sizes are column 1 of rows MinMainSize to LineQtyDbase1. For example, rows
        ' 3 to 40 give 38 sizes.
        Dim sizes = [Get](Function() Enumerable.Range(MinMainSize, LineQtyDbase1 - MinMainSize + 1).Select(Function(r) ActiveDba(1, r, 1)).ToList())
        Assert.Equal(sizes, seen.Where(Function(t) t <> "").Distinct())
        Assert.StartsWith(sizes.Last() & """ NB ", [Get](Function() Forms.frmCyvibex.Label1.Text))
    End Sub

    <Fact>
    Public Sub SaveDefaultTabsWritesTheTabSettingsThatShip()
        StartTrial()
        ' Keeps the bytes of every .set file outside Gensets, then deletes the files, so only the
        ' menu action can bring them back. The Finally block restores them even when an assertion
        ' fails.
        Dim shipped = IO.Directory.GetFiles("Database", "*.set", IO.SearchOption.AllDirectories).Where(Function(f) Not f.Contains("Gensets")).ToDictionary(Function(f) f, Function(f) IO.File.ReadAllBytes(f))
        For Each f In shipped.Keys
            IO.File.Delete(f)
        Next
        Try
            Run(Sub()
                    LocalPathActive = True
                    Forms.frmCyvibex.ToolStripComboBox6.SelectedItem = "Save Default Tabs"
                    LocalPathActive = False
                End Sub)
            ' 210 files are expected, and each must come back byte for byte.
            Assert.Equal(210, shipped.Count)
            For Each f In shipped
                Assert.Equal(f.Value, IO.File.ReadAllBytes(f.Key))
            Next
        Finally
            For Each f In shipped
                IO.File.WriteAllBytes(f.Key, f.Value)
            Next
        End Try
    End Sub
End Class

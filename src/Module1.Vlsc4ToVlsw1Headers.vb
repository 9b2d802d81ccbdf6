' Holds the shared public state and the per-table entry routines that load a valve data table and
' fill the header labels on frmCyvibex. Each entry routine follows the same steps. It sets the tab
' and sizing globals, picks weight units from Units and builds DataBaseName1 from ValveClass. It
' then calls LoadDataBase1, clamps MainSize to the rows loaded, and checks that the selected row
' has data before the matching _Headers routine and GotoForm run. The header routines read
' ActiveDba row MainSize, which depends on that load and clamp having happened first.
Partial Module Module1
    Public ChkType As Object
    Public ValveClass As String
    ''' <summary>
    ''' Every header routine overwrites this with the weight text: a String that holds a rounded
    ''' Double.
    ''' </summary>
    Public Weight As Single
    Public ActivitySpecLong As String
    Public TabbQty As Object
    Public TabbCount As Object
    Public Sensor1 As Object
    Public TempString As String
    ''' <summary>
    ''' Multiplier applied to the stored weight: 2.20462 for Imperial, otherwise 1, so stored
    ''' weights are read as kilograms.
    ''' </summary>
    Public WeightFactor As Object
    Public WeightSign As String
    Public ListUnitsSign As String
    Public ListCol As Object
    Public Units As String
    Public Inchsign As String
    Public DataFolder1 As String
    Public DataBaseName1 As String
    ''' <summary>
    ''' Row count set by LoadDataBase1; the entry routines clamp MainSize against it.
    ''' </summary>
    Public LineQtyDbase1 As Object
    Public SubTab As String
    Public A As String
    ''' <summary>
    ''' Selected row index in ActiveDba; after an entry routine runs it is at most LineQtyDbase1.
    ''' </summary>
    Public MainSize As Integer
    Public Title As String
    Public MinMainSize As Object

#Region "Vlsc"

#Region "VLSC4"
    Public Sub Vlsc4()
        SubTab = "Ftsc4a"
        TabbCount = 4
        TabbQty = 5
        MinMainSize = 5
        ' Any Units value other than exactly "Imperial" takes the metric branch.
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' Mid(ValveClass, 1, Len(ValveClass) - 1) drops the last character, so "ABC1" gives
            ' "Vlsc4_AB C"… more exactly "Vlsc4_ABC". An empty ValveClass passes a length of -1,
            ' and Mid raises ArgumentException.
            DataBaseName1 = "Vlsc4_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlsc4_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        End If
        DataFolder1 = "Vlsc"
        Sensor1 = 2
        ' Must run before the clamp below, because the clamp reads LineQtyDbase1, which this load
        ' sets.
        LoadDataBase1()
        ' This is a late-bound comparison because LineQtyDbase1 is Object. For example, with
        ' MainSize 12 and only 9 rows, MainSize becomes 9 and the new value is saved.
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Valve Class"
        DesigBtns()
        ChkType = "U_V_Z"
        ' Column Sensor1 (2) of the selected row acts as the availability check. An empty or "N/A"
        ' cell shows the error and returns before the headers are written or GotoForm is called,
        ' and that early return keeps the clamped MainSize already saved.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeValveClass()
            Exit Sub
        End If
        ' Vlsc4_Headers reads weight from column 5 of the same row checked above.
        Vlsc4_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' Matches Vlsc4 except that it uses table prefix "Vlsc5_", TabbCount 5, MinMainSize 4 and
    ''' Vlsc5_Headers.
    ''' </summary>
    Public Sub Vlsc5()
        SubTab = "Ftsc5a"
        TabbCount = 5
        TabbQty = 5
        MinMainSize = 4
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Vlsc5_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlsc5_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        End If
        DataFolder1 = "Vlsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Valve Class"
        DesigBtns()
        ChkType = "U_V_Z"
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeValveClass()
            Exit Sub
        End If
        ' Vlsc5_Headers reads weight from column 11, not 5 or 9.
        Vlsc5_Headers()
        GotoForm()
    End Sub

    ''' <summary>
    ''' Writes the size, title and class line, the weight line and the spec line, and clears Label3
    ''' through Label6. It assumes MainSize is a loaded row of ActiveDba.
    ''' </summary>
    Public Sub Vlsc1_Headers()
        ' The size comes from column ListCol of the selected row, followed by ListUnitsSign rather
        ' than Inchsign.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ValveClass
        ' Val parses the leading number of the cell and returns 0 for text. For example, 10.5 with
        ' Imperial gives 10.5 × 2.20462 = 23.14851, which rounds to 23.15 and is shown as "Weight
        ' = 23.15lb".
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 9)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Places Label7 so its bottom edge sits 8 pixels above the status strip's top.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        ' Half the strip width, converted from Double to Integer with round-half-to-even: 801 / 2
        ' = 400.5 becomes 400.
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        ' Right-aligns Label7 8 pixels inside the strip's right edge. For example, with strip Left
        ' 0 and Width 800, the width is 400 and Left = 800 − 400 − 8 = 392.
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Public Sub Vlsc2_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ValveClass
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 9)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Public Sub Vlsc3_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ValveClass
        ' Vlsc3 and Vlsc4 headers take weight from column 5, while Vlsc1 and Vlsc2 use column 9.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 5)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Public Sub Vlsc4_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ValveClass
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 5)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Public Sub Vlsc5_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ValveClass
        ' Column 11 holds the weight for this table layout, and the formatting is the same as the
        ' other header routines.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 11)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
#End Region

#Region "VLSW"
    ''' <summary>
    ''' Loads the same "Vlsc1_" table from folder "Vlsc" as the Vlsc1 layout, with the same ftsc tab
    ''' settings. Only the header routine called at the end differs.
    ''' </summary>
    Public Sub Vlsw1()
        SubTab = "Ftsc1a"
        TabbCount = 1
        TabbQty = 5
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Vlsc1_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlsc1_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        End If
        DataFolder1 = "Vlsc"
        Sensor1 = 2

        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Valve Class"
        DesigBtns()
        ChkType = "U_V_Z"
        ' The check uses the Sensor1 column after any clamp, so a clamped size is tested, not the
        ' originally requested one.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeValveClass()
            Exit Sub
        End If
        ' Vlsw1_Headers takes weight from column 9.
        Vlsw1_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' Uses table "Vlsc2_" and folder "Vlsc", so it reads the same data as the Vlsc2 layout.
    ''' </summary>
    Public Sub Vlsw2()
        SubTab = "Ftsc2a"
        TabbCount = 2
        TabbQty = 5
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Vlsc2_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlsc2_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        End If
        DataFolder1 = "Vlsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Valve Class"
        DesigBtns()
        ChkType = "U_V_Z"
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeValveClass()
            Exit Sub
        End If
        Vlsw2_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' Uses table "Vlsc3_" with TabbCount 3; the rest of the sequence matches Vlsw1.
    ''' </summary>
    Public Sub Vlsw3()
        SubTab = "Ftsc3a"
        TabbCount = 3
        TabbQty = 5
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Vlsc3_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlsc3_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        End If
        DataFolder1 = "Vlsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Valve Class"
        DesigBtns()
        ChkType = "U_V_Z"
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeValveClass()
            Exit Sub
        End If
        Vlsw3_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' Loads the same "Vlsc4_" table in folder "Vlsc" with the same settings as Vlsc4, and ends in
    ''' Vlsw4_Headers.
    ''' </summary>
    Public Sub Vlsw4()
        SubTab = "Ftsc4a"
        TabbCount = 4
        TabbQty = 5
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Vlsc4_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlsc4_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        End If
        DataFolder1 = "Vlsc"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Valve Class"
        DesigBtns()
        ChkType = "U_V_Z"
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeValveClass()
            Exit Sub
        End If
        Vlsw4_Headers()
        GotoForm()
    End Sub
    ''' <summary>
    ''' Among the Vlsw routines here, only this one loads from its own prefix "Vlsw5_" and folder
    ''' "Vlsw", and it uses MinMainSize 4 like Vlsc5.
    ''' </summary>
    Public Sub Vlsw5()
        SubTab = "Ftsc5a"
        TabbCount = 5
        TabbQty = 5
        MinMainSize = 4
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' The last character of ValveClass is dropped here as well, so this line also needs a
            ' non-empty ValveClass.
            DataBaseName1 = "Vlsw5_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Vlsw5_" & Mid(ValveClass, 1, Len(ValveClass) - 1)
        End If
        ' A folder change here alone would not be enough: DataBaseName1 above also has to name a
        ' table that exists in this folder.
        DataFolder1 = "Vlsw"
        Sensor1 = 2
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = CInt(LineQtyDbase1)
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Valve Class"
        DesigBtns()
        ChkType = "U_V_Z"
        ' An empty or "N/A" cell skips Vlsw5_Headers and GotoForm, leaving the labels as the
        ' previous screen set them.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeValveClass()
            Exit Sub
        End If
        Vlsw5_Headers()
        GotoForm()
    End Sub

    ''' <summary>
    ''' Same label layout as Vlsc1_Headers. Label7 is resized and repositioned from StatusStrip1 on
    ''' every call, so it follows the current form size.
    ''' </summary>
    Public Sub Vlsw1_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ValveClass
        ' Weight comes from column 9 and is converted with the WeightFactor and WeightSign chosen
        ' by the calling entry routine.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 9)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        ' ActivitySpecLong is shown unchanged in Label7, and an unset value leaves the label
        ' empty.
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

#End Region

#End Region

End Module

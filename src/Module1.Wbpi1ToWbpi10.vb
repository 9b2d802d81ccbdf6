Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports Microsoft.VisualBasic.PowerPacks

Partial Module Module1


    ''' <summary>
    ''' Table 1 loads the pipe database and a schedule-specific database and trims MainSize to the
    ''' rows loaded. It then enables schedules 8, 12, 17 and 18 and opens the dialog or reports
    ''' missing size and schedule data.
    ''' </summary>
    Public Sub Wbpi1()
        SubTab = "Wbpi1"
        ' TabbCount matches the number in the routine name, and SubTab holds the routine name
        ' itself, so a new table routine needs both set to its own number and name.
        TabbCount = 1 ' table count startng from 1 int
        TabbQty = 12   '  total rows on table
        MinMainSize = 5 'starting row on table
        LowerLimit = 5 'starting row if only few sizes are needed for data entry
        ' HigherLimit is copied from MainSize before the clamp below, so when the clamp lowers
        ' MainSize, HigherLimit keeps the earlier, larger value.
        HigherLimit = MainSize  ' maximum row on the table
        DataBaseName1 = "PipeSTD"  ' database name that has different shapes foe pipe
        ' Sch is appended after an underscore, so which database loads depends on the schedule
        ' chosen before this call. An empty or Nothing Sch gives a name ending in "_".
        DataBaseName2 = "Wbpi1" & "_" & Sch     ' database name for  branc connection at perpendicular axis
        DataFolder1 = "Pipe" ' Folder with database that has different shapes foe pipe
        DataFolder2 = "Wbpi" ' folder with database branc connection at perpendicular axis
        ' Sensor1 is an Object used as the third index of ActiveDba. It is converted to an integer
        ' index when read, so it must hold a whole number inside that dimension.
        Sensor1 = 3 ' active check box if control is located to dialog form as in this case the chk boxes were for units of area 1 2 3
        Sensor2 = 3
        LoadDataBase1() ' loading data from concerned data base shapes Pipe data base in this case
        LoadDataBase2() ' loading data from data base branc connection at perpendicular axis in this case
        ' MainSize is compared with the row count in LineQtyDbase1 after both loads. For example,
        ' a MainSize of 20 with 15 rows becomes 15, the new size is saved and Clicker runs. An
        ' equal or smaller MainSize is left alone and nothing is saved. LineQtyDbase1 is an
        ' Object, so this comparison and the assignment below are late-bound and fail at run time
        ' if it does not hold a number.
        If MainSize > LineQtyDbase1 Then ' when table size is more then the number of rows of the data in the data base than use no of row in the data base
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size" '  changing the name of tool tip text of btn 1
        frmCyvibex.Btn2.ToolTipText = "Branch Size" '  changing the name of tool tip text of btn 2
        frmCyvibex.Btn3.ToolTipText = "Schedule" '  changing the name of tool tip text of btn 3
        DesigBtns() 'calling sub DesigBtns() to name buttons and menu buttons. 
        ChkType = "U_S_Z_M" ' groupping menu buttons for zero setting, for cleaning, saving settings, loading settings, for waiting sign
        ' Each Btn3_n button and ScheduleEnabled(n) are set as a pair and must stay in step. All
        ' 18 are written, so no schedule state from a previously shown table survives.
        frmCyvibex.Btn3_1.Enabled = False
        ' ScheduleEnabled is declared without bounds, so it must already be dimensioned with an
        ' upper bound of at least 18 before this runs, or these writes throw.
        ScheduleEnabled(1) = False
        frmCyvibex.Btn3_2.Enabled = False
        ScheduleEnabled(2) = False
        frmCyvibex.Btn3_3.Enabled = False
        ScheduleEnabled(3) = False
        frmCyvibex.Btn3_4.Enabled = False
        ScheduleEnabled(4) = False
        frmCyvibex.Btn3_5.Enabled = False
        ScheduleEnabled(5) = False
        frmCyvibex.Btn3_6.Enabled = False
        ScheduleEnabled(6) = False
        frmCyvibex.Btn3_7.Enabled = False
        ScheduleEnabled(7) = False
        frmCyvibex.Btn3_8.Enabled = True
        ScheduleEnabled(8) = True
        frmCyvibex.Btn3_9.Enabled = False
        ScheduleEnabled(9) = False
        frmCyvibex.Btn3_10.Enabled = False
        ScheduleEnabled(10) = False
        frmCyvibex.Btn3_11.Enabled = False
        ScheduleEnabled(11) = False
        frmCyvibex.Btn3_12.Enabled = True
        ScheduleEnabled(12) = True
        frmCyvibex.Btn3_13.Enabled = False
        ScheduleEnabled(13) = False
        frmCyvibex.Btn3_14.Enabled = False
        ScheduleEnabled(14) = False
        frmCyvibex.Btn3_15.Enabled = False
        ScheduleEnabled(15) = False
        frmCyvibex.Btn3_16.Enabled = False
        ScheduleEnabled(16) = False
        frmCyvibex.Btn3_17.Enabled = True
        ScheduleEnabled(17) = True
        frmCyvibex.Btn3_18.Enabled = True
        ScheduleEnabled(18) = True
        ' This check reads row MainSize after the clamp above, so the clamp must stay ahead of it.
        ' A cell holding Nothing compares equal to "" in Visual Basic, so unloaded and blank cells
        ' both take the error branch. In that branch no headers are set and the dialog is not
        ' opened.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then ' if table is bigger then loaded data base , no data for single tabs are there
            ErrorMessageSizeSchedule() ' calling messege box sub
        Else
            Wbpi1_Headers() ' calling sub for setting colomn header on the table of sub form 0 (dialog form)
            GotoForm() ' calling sub for activating the dialgform
        End If
    End Sub

    ''' <summary>
    ''' Table 2 is like table 1 but also loads a third database and enables only schedules 8 and 12.
    ''' </summary>
    Public Sub Wbpi2()
        SubTab = "Wbpi2"
        TabbCount = 2 ' table count startng from 1 int
        TabbQty = 12   '  total rows on table
        MinMainSize = 5 'starting row on table
        LowerLimit = 5 'starting row if only few sizes are needed for data entry
        HigherLimit = MainSize  ' maximum row on the table
        DataBaseName1 = "PipeSTD"  ' database name that has different shapes foe pipe
        DataBaseName2 = "Wbpi2" & "_" & Sch     ' database name for  branc connection at perpendicular axis
        ' Only tables 2, 5 and 8 set a third database and Sensor3. The other tables leave
        ' DataBaseName3, DataFolder3 and Sensor3 as the last table set them.
        DataBaseName3 = "90ElbowSTD" ' database for L,LR elodows contraction
        DataFolder1 = "Pipe" ' Folder with database that has different shapes foe pipe
        DataFolder2 = "Wbpi" ' folder with database branc connection at perpendicular axis
        DataFolder3 = "Ftbw" ' database for L,LR elodows contraction
        Sensor1 = 3 ' active check box if control is located to dialog form as in this case the chk boxes were for units of area 1 2 3
        Sensor2 = 3
        Sensor3 = 3
        LoadDataBase1() ' loading data from concerned data base shapes Pipe data base in this case
        LoadDataBase2() ' loading data from data base branc connection at perpendicular axis in this case
        LoadDataBase3() ' loading data from data LR olboe contraction
        If MainSize > LineQtyDbase1 Then ' when table size is more then the number of rows of the data in the data base than use no of row in the data base
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size" '  changing the name of tool tip text of btn 1
        frmCyvibex.Btn2.ToolTipText = "Branch Size" '  changing the name of tool tip text of btn 2
        frmCyvibex.Btn3.ToolTipText = "Schedule" '  changing the name of tool tip text of btn 3
        DesigBtns() 'calling sub DesigBtns() to name buttons and menu buttons. 
        ChkType = "U_S_Z_M" ' groupping menu buttons for zero setting, for cleaning, saving settings, loading settings, for waiting sign
        frmCyvibex.Btn3_1.Enabled = False
        ScheduleEnabled(1) = False
        frmCyvibex.Btn3_2.Enabled = False
        ScheduleEnabled(2) = False
        frmCyvibex.Btn3_3.Enabled = False
        ScheduleEnabled(3) = False
        frmCyvibex.Btn3_4.Enabled = False
        ScheduleEnabled(4) = False
        frmCyvibex.Btn3_5.Enabled = False
        ScheduleEnabled(5) = False
        frmCyvibex.Btn3_6.Enabled = False
        ScheduleEnabled(6) = False
        frmCyvibex.Btn3_7.Enabled = False
        ScheduleEnabled(7) = False
        frmCyvibex.Btn3_8.Enabled = True
        ScheduleEnabled(8) = True
        frmCyvibex.Btn3_9.Enabled = False
        ScheduleEnabled(9) = False
        frmCyvibex.Btn3_10.Enabled = False
        ScheduleEnabled(10) = False
        frmCyvibex.Btn3_11.Enabled = False
        ScheduleEnabled(11) = False
        frmCyvibex.Btn3_12.Enabled = True
        ScheduleEnabled(12) = True
        frmCyvibex.Btn3_13.Enabled = False
        ScheduleEnabled(13) = False
        frmCyvibex.Btn3_14.Enabled = False
        ScheduleEnabled(14) = False
        frmCyvibex.Btn3_15.Enabled = False
        ScheduleEnabled(15) = False
        frmCyvibex.Btn3_16.Enabled = False
        ScheduleEnabled(16) = False
        frmCyvibex.Btn3_17.Enabled = False
        ScheduleEnabled(17) = False
        ' Schedules 17 and 18 are switched off here, unlike table 1, so moving between tables 1
        ' and 2 changes them.
        frmCyvibex.Btn3_18.Enabled = False
        ScheduleEnabled(18) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then ' if table is bigger then loaded data base , no data for single tabs are there
            ErrorMessageSizeSchedule() ' calling messege box sub
        Else
            Wbpi2_Headers() ' calling sub for setting colomn header on the table of sub form 0 (dialog form)
            GotoForm() ' calling sub for activating the dialgform
        End If
    End Sub



    ''' <summary>
    ''' Table 3 follows the same steps as table 1 with its own schedule database, enabling only
    ''' schedules 8 and 12.
    ''' </summary>
    Public Sub Wbpi3()
        SubTab = "Wbpi3"
        TabbCount = 3 ' table count startng from 1 int
        TabbQty = 12   '  total rows on table
        MinMainSize = 5 'starting row on table
        LowerLimit = 5 'starting row if only few sizes are needed for data entry
        HigherLimit = MainSize  ' maximum row on the table
        DataBaseName1 = "PipeSTD"  ' database name that has different shapes foe pipe
        DataBaseName2 = "Wbpi3" & "_" & Sch     ' database name for  branc connection at perpendicular axis
        DataFolder1 = "Pipe" ' Folder with database that has different shapes foe pipe
        DataFolder2 = "Wbpi" ' folder with database branc connection at perpendicular axis
        Sensor1 = 3 ' active check box if control is located to dialog form as in this case the chk boxes were for units of area 1 2 3
        Sensor2 = 3
        LoadDataBase1() ' loading data from concerned data base shapes Pipe data base in this case
        LoadDataBase2() ' loading data from data base branc connection at perpendicular axis in this case
        If MainSize > LineQtyDbase1 Then ' when table size is more then the number of rows of the data in the data base than use no of row in the data base
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size" '  changing the name of tool tip text of btn 1
        frmCyvibex.Btn2.ToolTipText = "Branch Size" '  changing the name of tool tip text of btn 2
        frmCyvibex.Btn3.ToolTipText = "Schedule" '  changing the name of tool tip text of btn 3
        DesigBtns() 'calling sub DesigBtns() to name buttons and menu buttons. 
        ChkType = "U_S_Z_M" ' groupping menu buttons for zero setting, for cleaning, saving settings, loading settings, for waiting sign
        frmCyvibex.Btn3_1.Enabled = False
        ScheduleEnabled(1) = False
        frmCyvibex.Btn3_2.Enabled = False
        ScheduleEnabled(2) = False
        frmCyvibex.Btn3_3.Enabled = False
        ScheduleEnabled(3) = False
        frmCyvibex.Btn3_4.Enabled = False
        ScheduleEnabled(4) = False
        frmCyvibex.Btn3_5.Enabled = False
        ScheduleEnabled(5) = False
        frmCyvibex.Btn3_6.Enabled = False
        ScheduleEnabled(6) = False
        frmCyvibex.Btn3_7.Enabled = False
        ScheduleEnabled(7) = False
        frmCyvibex.Btn3_8.Enabled = True
        ScheduleEnabled(8) = True
        frmCyvibex.Btn3_9.Enabled = False
        ScheduleEnabled(9) = False
        frmCyvibex.Btn3_10.Enabled = False
        ScheduleEnabled(10) = False
        frmCyvibex.Btn3_11.Enabled = False
        ScheduleEnabled(11) = False
        frmCyvibex.Btn3_12.Enabled = True
        ScheduleEnabled(12) = True
        frmCyvibex.Btn3_13.Enabled = False
        ScheduleEnabled(13) = False
        frmCyvibex.Btn3_14.Enabled = False
        ScheduleEnabled(14) = False
        frmCyvibex.Btn3_15.Enabled = False
        ScheduleEnabled(15) = False
        frmCyvibex.Btn3_16.Enabled = False
        ScheduleEnabled(16) = False
        frmCyvibex.Btn3_17.Enabled = False
        ScheduleEnabled(17) = False
        frmCyvibex.Btn3_18.Enabled = False
        ScheduleEnabled(18) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then ' if table is bigger then loaded data base , no data for single tabs are there
            ErrorMessageSizeSchedule() ' calling messege box sub
        Else
            Wbpi3_Headers() ' calling sub for setting colomn header on the table of sub form 0 (dialog form)
            GotoForm() ' calling sub for activating the dialgform
        End If
    End Sub


    ''' <summary>
    ''' Table 4 picks its database by Rating instead of Sch, and missing data is reported as a size
    ''' and rating error.
    ''' </summary>
    Public Sub Wbpi4()
        SubTab = "Wbpi4"
        TabbCount = 4 ' table count startng from 1 int
        TabbQty = 12   '  total rows on table
        MinMainSize = 3 'starting row on table
        LowerLimit = 4 'starting row if only few sizes are needed for data entry
        HigherLimit = MainSize  ' maximum row on the table
        DataBaseName1 = "PipeSTD"  ' database name that has different shapes foe pipe
        ' Mid keeps all but the last character of Rating, so a five-character Rating adds its
        ' first four characters to the name. An empty or Nothing Rating gives Mid a length of -1,
        ' which throws an ArgumentException before any database is loaded.
        DataBaseName2 = "ThreadedPipet" & "_" & Mid(Rating, 1, Len(Rating) - 1)     ' database name for  branc connection at perpendicular axis
        DataFolder1 = "Pipe" ' Folder with database that has different shapes foe pipe
        DataFolder2 = "Wbpi" ' folder with database branc connection at perpendicular axis
        Sensor1 = 3 ' active check box if control is located to dialog form as in this case the chk boxes were for units of area 1 2 3
        Sensor2 = 3
        LoadDataBase1() ' loading data from concerned data base shapes Pipe data base in this case
        LoadDataBase2() ' loading data from data base branc connection at perpendicular axis in this case
        If MainSize > LineQtyDbase1 Then ' when table size is more then the number of rows of the data in the data base than use no of row in the data base
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size" '  changing the name of tool tip text of btn 1
        frmCyvibex.Btn2.ToolTipText = "Branch Size" '  changing the name of tool tip text of btn 2
        frmCyvibex.Btn3.ToolTipText = "Rating" '  changing the name of tool tip text of btn 3
        DesigBtns() 'calling sub DesigBtns() to name buttons and menu buttons. 
        ' The middle letter of ChkType follows the Btn3 tooltip in this file: S goes with
        ' Schedule, R with Rating and C with ASME Class. Keep the two in step when moving a table
        ' to another family.
        ChkType = "U_R_Z_M" ' groupping menu buttons for zero setting, for cleaning, saving settings, loading settings, for waiting sign
        ' Only rating buttons 1 and 4 are written here. Every other Btn3_n and RatingEnabled entry
        ' keeps whatever state it had before this routine ran, including state left by another
        ' table.
        frmCyvibex.Btn3_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False
        RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then ' if table is bigger then loaded data base , no data for single tabs are there
            ErrorMessageSizeRating() ' calling messege box sub
        Else
            Wbpi4_Headers() ' calling sub for setting colomn header on the table of sub form 0 (dialog form)
            GotoForm() ' calling sub for activating the dialgform
        End If
    End Sub


    ''' <summary>
    ''' Table 5 is like table 4 plus a third database.
    ''' </summary>
    Public Sub Wbpi5()
        SubTab = "Wbpi5"
        TabbCount = 5 ' table count startng from 1 int
        TabbQty = 12   '  total rows on table
        MinMainSize = 3 'starting row on table
        LowerLimit = 4 'starting row if only few sizes are needed for data entry
        HigherLimit = MainSize  ' maximum row on the table
        DataBaseName1 = "PipeSTD"  ' database name that has different shapes foe pipe
        ' Same rule as in table 4: the last character of Rating is dropped, and an empty Rating
        ' throws here.
        DataBaseName2 = "ThreadedElbowPipet" & "_" & Mid(Rating, 1, Len(Rating) - 1)    ' database name for  branc connection at perpendicular axis
        DataBaseName3 = "90ElbowSTD" ' database for L,LR elodows contraction
        DataFolder1 = "Pipe" ' Folder with database that has different shapes foe pipe
        DataFolder2 = "Wbpi" ' folder with database branc connection at perpendicular axis
        DataFolder3 = "Ftbw" ' database for L,LR elodows contraction
        Sensor1 = 3 ' active check box if control is located to dialog form as in this case the chk boxes were for units of area 1 2 3
        Sensor2 = 3
        Sensor3 = 3
        LoadDataBase1() ' loading data from concerned data base shapes Pipe data base in this case
        LoadDataBase2() ' loading data from data base branc connection at perpendicular axis in this case
        LoadDataBase3() ' loading data from data LR olboe contraction
        If MainSize > LineQtyDbase1 Then ' when table size is more then the number of rows of the data in the data base than use no of row in the data base
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size" '  changing the name of tool tip text of btn 1
        frmCyvibex.Btn2.ToolTipText = "Branch Size" '  changing the name of tool tip text of btn 2
        frmCyvibex.Btn3.ToolTipText = "Rating" '  changing the name of tool tip text of btn 3
        DesigBtns() 'calling sub DesigBtns() to name buttons and menu buttons. 
        ChkType = "U_R_Z_M" ' groupping menu buttons for zero setting, for cleaning, saving settings, loading settings, for waiting sign
        ' As in table 4, only ratings 1 and 4 are written; the rest keep their earlier state.
        frmCyvibex.Btn3_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False
        RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then ' if table is bigger then loaded data base , no data for single tabs are there
            ErrorMessageSizeRating() ' calling messege box sub
        Else
            Wbpi5_Headers() ' calling sub for setting colomn header on the table of sub form 0 (dialog form)
            GotoForm() ' calling sub for activating the dialgform
        End If
    End Sub


    ''' <summary>
    ''' Table 6 is like table 4 with its own rating-based database.
    ''' </summary>
    Public Sub Wbpi6()
        SubTab = "Wbpi6"
        TabbCount = 6 ' table count startng from 1 int
        TabbQty = 12   '  total rows on table
        MinMainSize = 3 'starting row on table
        LowerLimit = 4 'starting row if only few sizes are needed for data entry
        HigherLimit = MainSize  ' maximum row on the table
        DataBaseName1 = "PipeSTD"  ' database name that has different shapes foe pipe
        ' The last character of Rating is dropped, and an empty Rating throws here.
        DataBaseName2 = "ThreadedLateralPipet" & "_" & Mid(Rating, 1, Len(Rating) - 1)    ' database name for  branc connection at perpendicular axis
        DataFolder1 = "Pipe" ' Folder with database that has different shapes foe pipe
        DataFolder2 = "Wbpi" ' folder with database branc connection at perpendicular axis
        Sensor1 = 3 ' active check box if control is located to dialog form as in this case the chk boxes were for units of area 1 2 3
        Sensor2 = 3
        LoadDataBase1() ' loading data from concerned data base shapes Pipe data base in this case
        LoadDataBase2() ' loading data from data base branc connection at perpendicular axis in this case
        If MainSize > LineQtyDbase1 Then ' when table size is more then the number of rows of the data in the data base than use no of row in the data base
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size" '  changing the name of tool tip text of btn 1
        frmCyvibex.Btn2.ToolTipText = "Branch Size" '  changing the name of tool tip text of btn 2
        frmCyvibex.Btn3.ToolTipText = "Rating" '  changing the name of tool tip text of btn 3
        DesigBtns() 'calling sub DesigBtns() to name buttons and menu buttons. 
        ChkType = "U_R_Z_M" ' groupping menu buttons for zero setting, for cleaning, saving settings, loading settings, for waiting sign
        ' Only ratings 1 and 4 are written; the rest keep their earlier state.
        frmCyvibex.Btn3_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False
        RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then ' if table is bigger then loaded data base , no data for single tabs are there
            ErrorMessageSizeRating() ' calling messege box sub
        Else
            Wbpi6_Headers() ' calling sub for setting colomn header on the table of sub form 0 (dialog form)
            GotoForm() ' calling sub for activating the dialgform
        End If
    End Sub

    ''' <summary>
    ''' Table 7 is like table 4 with its own rating-based database.
    ''' </summary>
    Public Sub Wbpi7()
        SubTab = "Wbpi7"
        TabbCount = 7 ' table count startng from 1 int
        TabbQty = 12   '  total rows on table
        MinMainSize = 3 'starting row on table
        LowerLimit = 4 'starting row if only few sizes are needed for data entry
        HigherLimit = MainSize  ' maximum row on the table
        DataBaseName1 = "PipeSTD"  ' database name that has different shapes foe pipe
        ' The last character of Rating is dropped, and an empty Rating throws here.
        DataBaseName2 = "SocketweldedPipet" & "_" & Mid(Rating, 1, Len(Rating) - 1)   ' database name for  branc connection at perpendicular axis
        DataFolder1 = "Pipe" ' Folder with database that has different shapes foe pipe
        DataFolder2 = "Wbpi" ' folder with database branc connection at perpendicular axis
        Sensor1 = 3 ' active check box if control is located to dialog form as in this case the chk boxes were for units of area 1 2 3
        Sensor2 = 3
        LoadDataBase1() ' loading data from concerned data base shapes Pipe data base in this case
        LoadDataBase2() ' loading data from data base branc connection at perpendicular axis in this case
        If MainSize > LineQtyDbase1 Then ' when table size is more then the number of rows of the data in the data base than use no of row in the data base
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size" '  changing the name of tool tip text of btn 1
        frmCyvibex.Btn2.ToolTipText = "Branch Size" '  changing the name of tool tip text of btn 2
        frmCyvibex.Btn3.ToolTipText = "Rating" '  changing the name of tool tip text of btn 3
        DesigBtns() 'calling sub DesigBtns() to name buttons and menu buttons. 
        ChkType = "U_R_Z_M" ' groupping menu buttons for zero setting, for cleaning, saving settings, loading settings, for waiting sign
        ' Only ratings 1 and 4 are written; the rest keep their earlier state.
        frmCyvibex.Btn3_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False
        RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then ' if table is bigger then loaded data base , no data for single tabs are there
            ErrorMessageSizeRating() ' calling messege box sub
        Else
            Wbpi7_Headers() ' calling sub for setting colomn header on the table of sub form 0 (dialog form)
            GotoForm() ' calling sub for activating the dialgform
        End If
    End Sub

    ''' <summary>
    ''' Table 8 is like table 7 plus a third database.
    ''' </summary>
    Public Sub Wbpi8()
        SubTab = "Wbpi8"
        TabbCount = 8 ' table count startng from 1 int
        TabbQty = 12   '  total rows on table
        MinMainSize = 3 'starting row on table
        LowerLimit = 4 'starting row if only few sizes are needed for data entry
        HigherLimit = MainSize  ' maximum row on the table
        DataBaseName1 = "PipeSTD"  ' database name that has different shapes foe pipe
        ' The last character of Rating is dropped, and an empty Rating throws here.
        DataBaseName2 = "SocketweldedElbowPipet" & "_" & Mid(Rating, 1, Len(Rating) - 1)     ' database name for  branc connection at perpendicular axis
        DataBaseName3 = "90ElbowSTD" ' database for L,LR elodows contraction
        DataFolder1 = "Pipe" ' Folder with database that has different shapes foe pipe
        DataFolder2 = "Wbpi" ' folder with database branc connection at perpendicular axis
        DataFolder3 = "Ftbw" ' database for L,LR elodows contraction
        Sensor1 = 3 ' active check box if control is located to dialog form as in this case the chk boxes were for units of area 1 2 3
        Sensor2 = 3
        Sensor3 = 3
        LoadDataBase1() ' loading data from concerned data base shapes Pipe data base in this case
        LoadDataBase2() ' loading data from data base branc connection at perpendicular axis in this case
        LoadDataBase3() ' loading data from data LR olboe contraction
        If MainSize > LineQtyDbase1 Then ' when table size is more then the number of rows of the data in the data base than use no of row in the data base
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size" '  changing the name of tool tip text of btn 1
        frmCyvibex.Btn2.ToolTipText = "Branch Size" '  changing the name of tool tip text of btn 2
        frmCyvibex.Btn3.ToolTipText = "Rating" '  changing the name of tool tip text of btn 3
        DesigBtns() 'calling sub DesigBtns() to name buttons and menu buttons. 
        ChkType = "U_R_Z_M" ' groupping menu buttons for zero setting, for cleaning, saving settings, loading settings, for waiting sign
        ' Only ratings 1 and 4 are written; the rest keep their earlier state.
        frmCyvibex.Btn3_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False
        RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then ' if table is bigger then loaded data base , no data for single tabs are there
            ErrorMessageSizeRating() ' calling messege box sub
        Else
            Wbpi8_Headers() ' calling sub for setting colomn header on the table of sub form 0 (dialog form)
            GotoForm() ' calling sub for activating the dialgform
        End If
    End Sub

    ''' <summary>
    ''' Table 9 is like table 7 with its own rating-based database.
    ''' </summary>
    Public Sub Wbpi9()
        SubTab = "Wbpi9"
        TabbCount = 9 ' table count startng from 1 int
        TabbQty = 12   '  total rows on table
        MinMainSize = 3 'starting row on table
        LowerLimit = 4 'starting row if only few sizes are needed for data entry
        HigherLimit = MainSize  ' maximum row on the table
        DataBaseName1 = "PipeSTD"  ' database name that has different shapes foe pipe
        ' The last character of Rating is dropped, and an empty Rating throws here.
        DataBaseName2 = "SocketweldedLateralPipet" & "_" & Mid(Rating, 1, Len(Rating) - 1)     ' database name for  branc connection at perpendicular axis
        DataFolder1 = "Pipe" ' Folder with database that has different shapes foe pipe
        DataFolder2 = "Wbpi" ' folder with database branc connection at perpendicular axis
        Sensor1 = 3 ' active check box if control is located to dialog form as in this case the chk boxes were for units of area 1 2 3
        Sensor2 = 3
        LoadDataBase1() ' loading data from concerned data base shapes Pipe data base in this case
        LoadDataBase2() ' loading data from data base branc connection at perpendicular axis in this case
        If MainSize > LineQtyDbase1 Then ' when table size is more then the number of rows of the data in the data base than use no of row in the data base
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size" '  changing the name of tool tip text of btn 1
        frmCyvibex.Btn2.ToolTipText = "Branch Size" '  changing the name of tool tip text of btn 2
        frmCyvibex.Btn3.ToolTipText = "Rating" '  changing the name of tool tip text of btn 3
        DesigBtns() 'calling sub DesigBtns() to name buttons and menu buttons. 
        ChkType = "U_R_Z_M" ' groupping menu buttons for zero setting, for cleaning, saving settings, loading settings, for waiting sign
        ' Only ratings 1 and 4 are written; the rest keep their earlier state.
        frmCyvibex.Btn3_1.Enabled = False
        RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False
        RatingEnabled(4) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then ' if table is bigger then loaded data base , no data for single tabs are there
            ErrorMessageSizeRating() ' calling messege box sub
        Else
            Wbpi9_Headers() ' calling sub for setting colomn header on the table of sub form 0 (dialog form)
            GotoForm() ' calling sub for activating the dialgform
        End If
    End Sub


    ''' <summary>
    ''' Table 10 uses a fixed database name and the ASME class buttons. Missing data goes to
    ''' ErrorMessageSizeClass.
    ''' </summary>
    Public Sub Wbpi10()
        SubTab = "Wbpi10"
        TabbCount = 10 ' table count startng from 1 int
        TabbQty = 12   '  total rows on table
        MinMainSize = 5 'starting row on table
        LowerLimit = 5 'starting row if only few sizes are needed for data entry
        HigherLimit = MainSize  ' maximum row on the table
        DataBaseName1 = "PipeSTD"  ' database name that has different shapes foe pipe
        ' Unlike the other tables, this name is fixed and does not depend on Sch or Rating, so
        ' changing the schedule or rating does not change what loads here.
        DataBaseName2 = "Pipt4"     ' database name for  branc connection at perpendicular axis
        DataFolder1 = "Pipe" ' Folder with database that has different shapes foe pipe
        DataFolder2 = "Wbpi" ' folder with database branc connection at perpendicular axis
        Sensor1 = 3 ' active check box if control is located to dialog form as in this case the chk boxes were for units of area 1 2 3
        Sensor2 = 3
        LoadDataBase1() ' loading data from concerned data base shapes Pipe data base in this case
        LoadDataBase2() ' loading data from data base branc connection at perpendicular axis in this case
        If MainSize > LineQtyDbase1 Then ' when table size is more then the number of rows of the data in the data base than use no of row in the data base
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        frmCyvibex.Btn1.ToolTipText = "Size" '  changing the name of tool tip text of btn 1
        frmCyvibex.Btn2.ToolTipText = "Branch Size" '  changing the name of tool tip text of btn 2
        frmCyvibex.Btn3.ToolTipText = "ASME Class" '  changing the name of tool tip text of btn 3
        DesigBtns() 'calling sub DesigBtns() to name buttons and menu buttons. 
        ChkType = "U_C_Z_M" ' groupping menu buttons for zero setting, for cleaning, saving settings, loading settings, for waiting sign
        ' Only ASME class 3 is switched off. The other class buttons and ASMEClassEnabled entries
        ' keep their earlier state, and ASMEClassEnabled must already be dimensioned to at least
        ' index 3.
        frmCyvibex.Btn3_3.Enabled = False
        ASMEClassEnabled(3) = False
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then ' if table is bigger then loaded data base , no data for single tabs are there
            ErrorMessageSizeClass() ' calling messege box sub
        Else
            Wbpi10_Headers() ' calling sub for setting colomn header on the table of sub form 0 (dialog form)
            GotoForm() ' calling sub for activating the dialgform
        End If
    End Sub

End Module

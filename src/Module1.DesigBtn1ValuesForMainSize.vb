' Fills the numbered size buttons Btn1_1 to Btn1_44 on frmCyvibex with the rows from MinMainSize
' to LineQtyDbase1 of column ListCol in layer 1 of ActiveDba, then shows the currently selected
' MainSize row on the main button Btn1. The row and slot counters, the unit sign and the active
' tab are all module-level state shared with the rest of Module1. For some tabs the unit sign is
' blanked while the texts are built and then restored, so callers see ListUnitsSign unchanged
' afterwards.
Option Explicit On
Imports System.Reflection

Imports System.Threading.Thread
Imports System.Globalization.CultureInfo


Partial Module Module1

    
    Public Sub DesigBtn1ValuesForMainSize()
        ' c is the module-level slot counter that matches each row to a button, so it must be
        ' reset to 1 here or the first row would land in whatever slot a previous call left
        ' behind.
        c = 1
        ' The caller's unit sign is saved so it can be blanked for some tabs below and put back
        ' once every button text is built.
        TempListUnitsSign = ListUnitsSign
        ' Only the first four characters are compared for the "Grtj" and "Stus" families, so a tab
        ' such as "Grtj2" also matches, while "Nuts1" must match in full.
        If Mid(ActiveTab, 1, 4) = "Grtj" Or Mid(ActiveTab, 1, 4) = "Stus" Or ActiveTab = "Nuts1" Then
            'without '"' which is iso for '"'
            ListUnitsSign = ""
        End If
        ' Row k goes to slot k minus MinMainSize plus 1. For example, with MinMainSize 3 and
        ' LineQtyDbase1 10, rows 3 to 10 fill Btn1_1 to Btn1_8, and Btn1_9 onward keep their
        ' earlier text. If LineQtyDbase1 is below MinMainSize, the loop body never runs and no
        ' numbered button changes.
        For RowIndex As Object = MinMainSize To LineQtyDbase1 Step 1
            If c = 1 Then
                ' The cell value is turned into text by & and followed by the unit sign, which may
                ' be empty for the tabs matched above.
                frmCyvibex.Btn1_1.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 2 Then
                frmCyvibex.Btn1_2.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 3 Then
                frmCyvibex.Btn1_3.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 4 Then
                frmCyvibex.Btn1_4.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 5 Then
                frmCyvibex.Btn1_5.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 6 Then
                frmCyvibex.Btn1_6.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 7 Then
                frmCyvibex.Btn1_7.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 8 Then
                frmCyvibex.Btn1_8.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 9 Then
                frmCyvibex.Btn1_9.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 10 Then
                frmCyvibex.Btn1_10.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 11 Then
                frmCyvibex.Btn1_11.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 12 Then
                frmCyvibex.Btn1_12.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 13 Then
                frmCyvibex.Btn1_13.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 14 Then
                frmCyvibex.Btn1_14.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 15 Then
                frmCyvibex.Btn1_15.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 16 Then
                frmCyvibex.Btn1_16.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 17 Then
                frmCyvibex.Btn1_17.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 18 Then
                frmCyvibex.Btn1_18.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 19 Then
                frmCyvibex.Btn1_19.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 20 Then
                frmCyvibex.Btn1_20.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 21 Then
                frmCyvibex.Btn1_21.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 22 Then
                frmCyvibex.Btn1_22.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 23 Then
                frmCyvibex.Btn1_23.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 24 Then
                frmCyvibex.Btn1_24.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 25 Then
                frmCyvibex.Btn1_25.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 26 Then
                frmCyvibex.Btn1_26.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 27 Then
                frmCyvibex.Btn1_27.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 28 Then
                frmCyvibex.Btn1_28.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 29 Then
                frmCyvibex.Btn1_29.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 30 Then
                frmCyvibex.Btn1_30.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 31 Then
                frmCyvibex.Btn1_31.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 32 Then
                frmCyvibex.Btn1_32.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 33 Then
                frmCyvibex.Btn1_33.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 34 Then
                frmCyvibex.Btn1_34.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 35 Then
                frmCyvibex.Btn1_35.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 36 Then
                frmCyvibex.Btn1_36.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 37 Then
                frmCyvibex.Btn1_37.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 38 Then
                frmCyvibex.Btn1_38.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 39 Then
                frmCyvibex.Btn1_39.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 40 Then
                frmCyvibex.Btn1_40.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 41 Then
                frmCyvibex.Btn1_41.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 42 Then
                frmCyvibex.Btn1_42.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 43 Then
                frmCyvibex.Btn1_43.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            If c = 44 Then
                frmCyvibex.Btn1_44.Text = ActiveDba(1, RowIndex, ListCol) & ListUnitsSign
            End If
            ' The counter rises once per row even when no button matches, so rows past the 44th
            ' slot are read but never shown.
            c = c + 1
        Next
        ' A receives the selected size text for every tab except "Piwt".
        If ActiveTab <> "Piwt" Then A = ActiveDba(1, MainSize, ListCol) & ListUnitsSign
        ' Together with the next line, Btn1 gets the MainSize row text whatever the active tab is.
        If ActiveTab <> "Piwt" Then frmCyvibex.Btn1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign
        If ActiveTab = "Piwt" Then frmCyvibex.Btn1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign
        ' The sign is restored only after Btn1 is set, so Btn1 also shows the value without the
        ' sign on the tabs that blank it.
        ListUnitsSign = TempListUnitsSign
        ' The status label defaults to "Size" and is switched to "Size 1" only when Btn1's tooltip
        ' is exactly "Pipe 1 Size".
        frmCyvibex.StatusStrip_Btn1_Label.Text = "Size"
        If frmCyvibex.Btn1.ToolTipText = "Pipe 1 Size" Then frmCyvibex.StatusStrip_Btn1_Label.Text = "Size 1"
    End Sub

End Module

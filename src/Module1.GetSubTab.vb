' Swaps the shared ActiveTab from a base table name to one of the alternate names in SubTab,
' SubSubTab, SubSubSubTab or SubSubSubSubTab. The choice depends on Face, FaceIndex, Table, the
' temperatures, ASMEClass and the sizes. GetSubTab takes no arguments and returns nothing; it
' reads and writes only module-level state, so callers must set the alternate names and selectors
' first. Checks run top to bottom, so a name changed by one block is tested again by later blocks
' unless a GoTo ends the routine.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Media

Partial Module Module1
    ''' <summary>
    ''' Size threshold picked from ASMEClass by the valve blocks; being module-level, an unlisted
    ''' class leaves whatever value a previous call stored.
    ''' </summary>
    Public AnyInt As Object
    Public Sub GetSubTab()
        ' TempTab keeps the incoming name so the caller can still see it after ActiveTab is
        ' replaced.
        TempTab = ActiveTab
        ' Fxly names switch only when design temperature is below ambient, e.g. DesTemp 20 and
        ' AmbTemp 40 gives SubTab; either way the remaining checks are skipped.
        If Mid(ActiveTab, 1, 4) = "Fxly" Then
            TempTab = ActiveTab
            If DesTemp < AmbTemp Then
                ActiveTab = SubTab
            Else
            End If
            GoTo line10000
        End If
        ' No jump here, so the replacement name still passes through every later check.
        If ActiveTab = "Blnu1" Or ActiveTab = "Blnu2" Then
            If Face = "RTJ" Then
                ActiveTab = SubTab
            Else
            End If
        End If
        ' Table letters H, J, K, R, S and T select SubTab; all other letters keep the name, and
        ' both cases leave the routine.
        If Mid(ActiveTab, 1, 4) = "Flbs" Then
            If Table = "H" Or Table = "J" Or Table = "K" Or Table = "R" Or Table = "S" Or Table = "T" Then
                ActiveTab = SubTab
            Else
            End If
            GoTo line10000
        End If
        If Mid(ActiveTab, 1, 4) = "Flan" Or Mid(ActiveTab, 1, 4) = "Flaa" Or Mid(ActiveTab, 1, 4) = "Orif" Then
            If Face = "RTJ" Then
                ActiveTab = SubTab
            Else
            End If
        End If
        ' Worked case: 300# sets 15, so FaceIndex 1 with MainSize 16 gives SubTab, while FaceIndex
        ' 2 gives SubSubTab below 15 and SubSubSubTab at 15 or more.
        If ActiveTab = "Vlfl1" Then
            If ASMEClass = "150#" Then AnyInt = 19
            If ASMEClass = "300#" Then AnyInt = 15
            If ASMEClass = "600#" Then AnyInt = 15
            If ASMEClass = "900#" Then AnyInt = 14
            If ASMEClass = "1500#" Then AnyInt = 14
            If ASMEClass = "2500#" Then AnyInt = 13
        End If
        ' Each test rechecks the name, so once one switch happens the following ones are skipped.
        If ActiveTab = "Vlfl1" Then
            If FaceIndex = 1 And MainSize >= AnyInt Then ActiveTab = SubTab
        End If
        If ActiveTab = "Vlfl1" Then
            If FaceIndex = 2 And MainSize < AnyInt Then ActiveTab = SubSubTab
        End If
        If ActiveTab = "Vlfl1" Then
            If FaceIndex = 2 And MainSize >= AnyInt Then ActiveTab = SubSubSubTab
        End If
        ' Vlfl2 and Vlfl3 repeat the Vlfl1 thresholds and branching unchanged.
        If ActiveTab = "Vlfl2" Then
            If ASMEClass = "150#" Then AnyInt = 19
            If ASMEClass = "300#" Then AnyInt = 15
            If ASMEClass = "600#" Then AnyInt = 15
            If ASMEClass = "900#" Then AnyInt = 14
            If ASMEClass = "1500#" Then AnyInt = 14
            If ASMEClass = "2500#" Then AnyInt = 13
        End If
        If ActiveTab = "Vlfl2" Then
            If FaceIndex = 1 And MainSize >= AnyInt Then ActiveTab = SubTab
        End If
        If ActiveTab = "Vlfl2" Then
            If FaceIndex = 2 And MainSize < AnyInt Then ActiveTab = SubSubTab
        End If
        If ActiveTab = "Vlfl2" Then
            If FaceIndex = 2 And MainSize >= AnyInt Then ActiveTab = SubSubSubTab
        End If
        If ActiveTab = "Vlfl3" Then
            If ASMEClass = "150#" Then AnyInt = 19
            If ASMEClass = "300#" Then AnyInt = 15
            If ASMEClass = "600#" Then AnyInt = 15
            If ASMEClass = "900#" Then AnyInt = 14
            If ASMEClass = "1500#" Then AnyInt = 14
            If ASMEClass = "2500#" Then AnyInt = 13
        End If
        If ActiveTab = "Vlfl3" Then
            If FaceIndex = 1 And MainSize >= AnyInt Then ActiveTab = SubTab
        End If
        If ActiveTab = "Vlfl3" Then
            If FaceIndex = 2 And MainSize < AnyInt Then ActiveTab = SubSubTab
        End If
        If ActiveTab = "Vlfl3" Then
            If FaceIndex = 2 And MainSize >= AnyInt Then ActiveTab = SubSubSubTab
        End If
        ' Vlfl5 and Vlfl6 switch on face alone, with no size check.
        If ActiveTab = "Vlfl5" And FaceIndex = 2 Then ActiveTab = SubTab
        If ActiveTab = "Vlfl6" And FaceIndex = 2 Then ActiveTab = SubTab
        ' StartsWith also matches suffixed names; thresholds are larger here, e.g. 600# gives 19,
        ' so MainSize 20 with FaceIndex 1 selects SubTab and anything else keeps the name.
        If ActiveTab.StartsWith("Vlbw1") Then
            If ASMEClass = "150#" Then AnyInt = 25
            If ASMEClass = "300#" Then AnyInt = 23
            If ASMEClass = "600#" Then AnyInt = 19
            If ASMEClass = "900#" Then AnyInt = 16
            If ASMEClass = "1500#" Then AnyInt = 14
            If ASMEClass = "2500#" Then AnyInt = 13
            If FaceIndex = 1 And MainSize >= AnyInt Then ActiveTab = SubTab
        End If
        If ActiveTab.StartsWith("Vlbw2") Then
            If ASMEClass = "150#" Then AnyInt = 25
            If ASMEClass = "300#" Then AnyInt = 23
            If ASMEClass = "600#" Then AnyInt = 19
            If ASMEClass = "900#" Then AnyInt = 16
            If ASMEClass = "1500#" Then AnyInt = 14
            If ASMEClass = "2500#" Then AnyInt = 13
            If FaceIndex = 1 And MainSize >= AnyInt Then ActiveTab = SubTab
        End If
        ' Unlike the other Vlbw blocks, FaceIndex is not tested.
        If ActiveTab.StartsWith("Vlbw3") Then
            If ASMEClass = "150#" Then AnyInt = 21
            If ASMEClass = "300#" Then AnyInt = 15
            If ASMEClass = "600#" Then AnyInt = 15
            If ASMEClass = "900#" Then AnyInt = 14
            If ASMEClass = "1500#" Then AnyInt = 14
            If ASMEClass = "2500#" Then AnyInt = 13
            If MainSize >= AnyInt Then ActiveTab = SubTab
        End If
        ' For 150# the size chooses between two alternates; other classes switch only when
        ' SmallSize is within FlreSmallSize.
        If ActiveTab = "Flre1" Then
            TempTab = ActiveTab
            If ASMEClass = "150#" Then
                If SmallSize <= FlreSmallSize Then
                    ActiveTab = SubSubSubTab
                Else
                    ActiveTab = SubSubTab
                End If
            End If
            If ASMEClass <> "150#" Then
                If SmallSize <= FlreSmallSize Then
                    ActiveTab = SubTab
                Else
                End If
            End If
        End If
        If ActiveTab = "Flre2" Then
            TempTab = ActiveTab
            If SmallSize <= FlreSmallSize Then
                ActiveTab = SubTab
            Else
            End If
        End If
        ' The new name joins a class-specific base with TempSign and Units, using the literal
        ' Ptem1 base for 150#; 2500# or any unlisted class leaves ActiveTab unchanged.
        If Mid(ActiveTab, 1, 4) = "Ptem" Then
            TempTab = ActiveTab
            If ASMEClass = "150#" Then
                ActiveTab = "Ptem1_" & TempSign & "_" & Units
                GoTo line10000
            End If
            If ASMEClass = "300#" Then
                ActiveTab = SubTab & "_" & TempSign & "_" & Units
                GoTo line10000
            End If
            If ASMEClass = "600#" Then
                ActiveTab = SubSubTab & "_" & TempSign & "_" & Units
                GoTo line10000
            End If
            If ASMEClass = "900#" Then
                ActiveTab = SubSubSubTab & "_" & TempSign & "_" & Units
                GoTo line10000
            End If
            If ASMEClass = "1500#" Then
                ActiveTab = SubSubSubSubTab & "_" & TempSign & "_" & Units
                GoTo line10000
            End If
            Exit Sub
        End If
        Exit Sub
' Reaching this label and Exit Sub both end the routine with the same state.
line10000:
    End Sub
End Module

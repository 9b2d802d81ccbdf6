' Reads a saved tab index from a settings file and exposes the application's My.Settings instance.
' The index file comes from a local database folder or a per-version folder under My Documents,
' and the local copy is the fallback. The first read of the settings default registers a shutdown
' handler that saves settings on exit.
Partial Module Module1
    Public Sub LoadTabListIndex()

        ' With LocalPathActive set, the relative path resolves against the current working
        ' directory.
        If LocalPathActive = True Then
            AnyPath = "Database\Gensets\TabListIndex.set"
        Else
            AnyPath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + AppName + " " + VersionNumber, "TabListIndex.set")
        End If
        c = 1

        Try

            Using reader As New IO.StreamReader(AnyPath)

                Do While reader.Peek() > -1
                    A = reader.ReadLine()
                    ' c never changes inside the loop, so every line is converted and TablistIndex
                    ' keeps the last line's number; an empty or non-numeric line makes CInt throw
                    ' into the Catch.
                    If c = 1 Then TablistIndex = CInt(A)
                Loop
                ' Close the file
            End Using
        Catch
            ' Any failure above, including a missing file, retries with the local file; if this
            ' also fails, the exception leaves the method.
            Using reader As New IO.StreamReader("Database\Gensets\TabListIndex.set")

                Do While reader.Peek() > -1
                    A = reader.ReadLine()
                    If c = 1 Then TablistIndex = CInt(A)
                Loop
                ' Close the file
            End Using
        End Try

    End Sub

End Module
Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.TelvaRel.My.MySettings
            Get
                Return Global.TelvaRel.My.MySettings.Default
            End Get
        End Property
    End Module

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "12.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized wraps the one shared instance so its reads and writes are serialized across
        ''' threads.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            ' Runs from the Shutdown handler added in Default, and saves only when the application
            ' is set to save settings on exit.
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                   ' The unlocked check skips locking once the handler exists; the locked re-check
                   ' stops two threads from both adding it.
                   If Not addedHandler Then
                        SyncLock addedHandlerLockObject
                            If Not addedHandler Then
                                AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                                addedHandler = True
                            End If
                        End SyncLock
                    End If
#End If
                Return defaultInstance
            End Get
        End Property
    End Class
End Namespace

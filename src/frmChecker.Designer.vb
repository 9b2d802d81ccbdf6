<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChecker
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TimerUnits = New System.Windows.Forms.Timer(Me.components)
        Me.TimerFaceType = New System.Windows.Forms.Timer(Me.components)
        Me.TimerASMEClass = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAPIRating = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDINClass = New System.Windows.Forms.Timer(Me.components)
        Me.TimerTableClass = New System.Windows.Forms.Timer(Me.components)
        Me.TimerRating = New System.Windows.Forms.Timer(Me.components)
        Me.TimerValveClass = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSchedule = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSize = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSmallSize = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'TimerUnits
        '
        Me.TimerUnits.Interval = 500
        '
        'TimerFaceType
        '
        Me.TimerFaceType.Interval = 500
        '
        'TimerASMEClass
        '
        Me.TimerASMEClass.Interval = 500
        '
        'TimerAPIRating
        '
        Me.TimerAPIRating.Interval = 500
        '
        'TimerDINClass
        '
        Me.TimerDINClass.Interval = 500
        '
        'TimerTableClass
        '
        Me.TimerTableClass.Interval = 500
        '
        'TimerRating
        '
        Me.TimerRating.Interval = 500
        '
        'TimerValveClass
        '
        Me.TimerValveClass.Interval = 500
        '
        'TimerSchedule
        '
        Me.TimerSchedule.Interval = 500
        '
        'TimerSize
        '
        Me.TimerSize.Interval = 500
        '
        'TimerSmallSize
        '
        Me.TimerSmallSize.Interval = 500
        '
        'frmChecker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 60)
        Me.Name = "frmChecker"
        Me.Text = "Check Current Tab"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TimerUnits As System.Windows.Forms.Timer
    Friend WithEvents TimerFaceType As System.Windows.Forms.Timer
    Friend WithEvents TimerASMEClass As System.Windows.Forms.Timer
    Friend WithEvents TimerAPIRating As System.Windows.Forms.Timer
    Friend WithEvents TimerDINClass As System.Windows.Forms.Timer
    Friend WithEvents TimerTableClass As System.Windows.Forms.Timer
    Friend WithEvents TimerRating As System.Windows.Forms.Timer
    Friend WithEvents TimerValveClass As System.Windows.Forms.Timer
    Friend WithEvents TimerSchedule As System.Windows.Forms.Timer
    Friend WithEvents TimerSize As System.Windows.Forms.Timer
    Friend WithEvents TimerSmallSize As System.Windows.Forms.Timer
End Class

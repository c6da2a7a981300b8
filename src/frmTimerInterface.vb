' Declares the controls of a Windows Forms window: a check box, a label, numeric up-down fields
' mostly in hour and minute pairs, a minute and second delay pair, two more single numeric fields
' and six buttons. The constructor runs the base Form constructor and then InitializeComponent, so
' code touching these fields must run after that call. Dispose releases the component container,
' then always hands off to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTimerInterface
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds zero until some other part of this partial class assigns it; nothing here reads it.
    ''' </summary>
    Dim _htoD As Decimal 'decimal value for hex to decimal conversion 

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects must not be touched, so the container is released only on an explicit
            ' Dispose.
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            ' Sitting in Finally, the base Dispose still runs if releasing the container throws,
            ' so the form's own window resources are never left behind.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in this partial class bind to these controls'
    ''' events, and rebinds them if a field is reassigned.
    ''' </summary>
    Friend WithEvents startTimeActive1 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents startTimeMinutes1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents startTimeHours1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents startTimeMinutes4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents startTimeHours4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents startTimeMinutes3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents startTimeHours3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents startTimeMinutes2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents startTimeHours2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents station8Minutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents station8Hours As System.Windows.Forms.NumericUpDown
    Friend WithEvents station4Minutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents station4Hours As System.Windows.Forms.NumericUpDown
    Friend WithEvents station7Minutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents station7Hours As System.Windows.Forms.NumericUpDown
    Friend WithEvents station3Minutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents station3Hours As System.Windows.Forms.NumericUpDown
    Friend WithEvents station6Minutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents station6Hours As System.Windows.Forms.NumericUpDown
    Friend WithEvents station5Minutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents station5Hours As System.Windows.Forms.NumericUpDown
    Friend WithEvents station2Minutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents station2Hours As System.Windows.Forms.NumericUpDown
    Friend WithEvents station1Minutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents station1Hours As System.Windows.Forms.NumericUpDown
    Friend WithEvents delaySeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents delayMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnProgramA As System.Windows.Forms.Button
    Friend WithEvents btnProgramB As System.Windows.Forms.Button
    Friend WithEvents btnProgramC As System.Windows.Forms.Button
    Friend WithEvents btnProgramD As System.Windows.Forms.Button
    Friend WithEvents StartIn As System.Windows.Forms.NumericUpDown
    Friend WithEvents WaterEvery As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnWriteTimerRtc As System.Windows.Forms.Button
    Friend WithEvents btnReadTimerRtc As System.Windows.Forms.Button
End Class

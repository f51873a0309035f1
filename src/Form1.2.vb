' Declares Form1's controls as fields and adds a pause helper that blocks the calling thread for a
' set time. The fields cover standard Windows Forms controls plus several VIBlend list and
' track-bar controls, and other code reaches each one by its field name. Every field is declared
' WithEvents, so the language connects any handler with a matching Handles clause to that
' control's events.
Imports System.Data.OleDb
Imports VIBlend.Utilities
Imports VIBlend.WinForms.Controls
Imports System.Threading


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because each field is Friend WithEvents, assigning a new control to a field moves any
    ''' Handles-clause wiring to that new control, and the old control stops raising into those
    ''' handlers.
    ''' </summary>
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox3 As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal and must stay within Minimum..Maximum, or setting it throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents NumericUpDown14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown20 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RichTextBox4 As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' DateTimePicker.Value returns a full DateTime, so code that needs only the date or only the
    ''' time has to take that part itself.
    ''' </summary>
    Friend WithEvents DateTimePicker15 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker14 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    ''' <summary>
    ''' VListBox1 and the two vTrackBar fields are VIBlend types, so their events and members come
    ''' from that library rather than from Windows Forms.
    ''' </summary>
    Friend WithEvents VListBox1 As VIBlend.WinForms.Controls.vListBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents VTrackBar7 As VIBlend.WinForms.Controls.vTrackBar
    Friend WithEvents VTrackBar3 As VIBlend.WinForms.Controls.vTrackBar
    ''' <summary>
    ''' As with NumericUpDown, a ProgressBar rejects a Value outside Minimum..Maximum with
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ProgressBar9 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar8 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar7 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar6 As System.Windows.Forms.ProgressBar
    Friend WithEvents DateTimePicker23 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker22 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker21 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker20 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker27 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker26 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker25 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker24 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents Button27 As System.Windows.Forms.Button
    ''' <summary>
    ''' Whether MaskedTextBox1.Text includes the mask's literal and prompt characters depends on its
    ''' TextMaskFormat setting.
    ''' </summary>
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox6 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown23 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' The value is in milliseconds and passes straight to Thread.Sleep, which blocks whichever
    ''' thread calls it. If the UI thread calls it, the form neither repaints nor responds to input
    ''' until the time ends; for example, pause(500) freezes it for half a second. Zero only gives
    ''' up the rest of the time slice, and a negative value other than -1 throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub pause(ByVal time As Integer)
        Thread.Sleep(time)
    End Sub
End Class

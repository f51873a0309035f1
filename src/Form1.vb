' Partial form class that holds shared public date, tariff-period and port fields, and releases
' designer-owned components when disposed.
Imports System.Data.OleDb
Imports VIBlend.Utilities
Imports VIBlend.WinForms.DataGridView
Imports VIBlend.WinForms.Controls
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' VB array bounds are upper indices, so each of these arrays has one slot more than its bound:
    ''' 32 here, and 41 (0 to 40) for the next three.
    ''' </summary>
    Public monthday(31) As Integer '每月的最后一天，实际是可以计算的，不过麻烦
    Public timeofday(40) As Integer  '时间的转换数字，从8:00开始，每0.5小时为一个单位
    Public levelofday(40) As Integer '分let级别，8:00到17:30为尖峰期，尖峰期的六、日及国定假日和17:30-22:30为半尖峰，22:30到次日8:00为离峰期。
    Public str_timeofday(40) As String  '转换时间显示

    Public portcomname As String
    Public enable_tcrit As Integer
    Public frmver As Double
    Public ver As Integer
    Public yr, mh, dy, hr, mt, sd As Integer
    Public styczen, luty, marzec, kwiecien, maj, czerwiec, lipiec, sierpien, wrzesien, pazdziernik, listopad, grudzien As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on explicit disposal, not during finalization; the
        ' base call below runs in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class

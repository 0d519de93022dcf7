Imports NorleNix.HEM4100_EX_Reserved.Modbus.Commands
Imports NorleNix.HEM4100_EX_Reserved.Modbus.Data
Imports NorleNix.HEM4100_EX_Reserved.Common
Imports System.Threading
Imports System.IO.Ports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_GensState
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' In VB the number is the upper bound, not the length: Alarms1Str(20) holds 21 strings,
    ''' indices 0 to 20, and index 21 throws IndexOutOfRangeException. The same holds for the other
    ''' four arrays. They are Public, so code outside the form can fill or replace them.
    ''' </summary>
    Public Alarms1Str(20) As String
    Public Alarms2Str(20) As String
    Public Alarms3Str(20) As String
    Public Alarms4Str(20) As String
    Public Alarms5Str(20) As String
    ''' <summary>
    ''' Bounds are inclusive here too: 6 slots (0 to 5) for sensors, inputs and outputs, 10 slots (0
    ''' to 9) for WHStr, and 5 slots (0 to 4) for AlarmLbl. Dim at class level makes these fields
    ''' Private.
    ''' </summary>
    Dim ConfigSensorStr(5) As String
    Dim InputStr(5) As String
    Dim OutputStr(5) As String
    Dim WHStr(9) As String
    Dim AlarmLbl(4) As String
    Dim FlexibleFlowUnit As String
    ''' <summary>
    ''' UInt16 holds only 0 to 65535. While integer overflow checks are on, assigning a negative or
    ''' larger value throws OverflowException instead of wrapping.
    ''' </summary>
    Private FlowUnit As UInt16
    Private Capacity As Integer

    ''' <summary>
    ''' Control fields stay Nothing until InitializeComponent assigns them, so anything that touches
    ''' the controls must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' 各控件的语言文本
    ''' </summary>
    Private Sub Linguister()
    End Sub

    ''' <summary>
    ''' 停机、警告、指示的显示表
    ''' </summary>
    Private Sub InitUserCustomStringInArray()
        ShutDown_C_real = ShutDown_C.Clone
        ShutDown_TW_real = ShutDown_TW.Clone
        ShutDown_E_real = ShutDown_E.Clone
        Warn_C_real = Warn_C.Clone
        Warn_TW_real = Warn_TW.Clone
        Warn_E_real = Warn_E.Clone
        Indicate_C_real = Indicate_C.Clone
        Indicate_TW_real = Indicate_TW.Clone
        Indicate_E_real = Indicate_E.Clone
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose always runs, even if disposing the component
        ' list throws. Without it, the form's window handle and child controls would not be
        ' released.
        Try
            ' Managed components are only disposed when disposing is True. On the finalizer path
            ' (False) they may already have been finalized. The Nothing check covers a form whose
            ' container was never assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Pass disposing through unchanged so the base class can tell an explicit Dispose from
            ' finalization.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

' Declares the form's fixed Short constants, valued 1 through 27 plus one separate value, and the
' fields its methods share: a DataView, access and port settings, two DataTables and two row
' holders; Option Strict Off allows late binding and implicit narrowing conversions.
Option Strict Off
Option Explicit On



Imports System.Data
Imports System.Data.SqlClient
Imports Telerik.WinControls

Partial Friend Class frmGRDBchildGrid
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private TempTouchScrollHelper As TouchScrollHelper

    '‌این قسمت برای ثابت سازی گرید است
    Private Const clBaseTypeNo As Short = 1
    ''' <summary>
    ''' The constants rise by one from 1 to 27 with no gaps or repeats, so a new entry needs an
    ''' unused number.
    ''' </summary>
    Private Const clBaseYear As Short = 2
    Private Const clBaseNo As Short = 3
    Private Const clCompFlag As Short = 4
    Private Const clBaseItemRow As Short = 5
    Private Const clGoodCode As Short = 6
    Private Const clGoodName As Short = 7
    Private Const clBatchNo As Short = 8
    Private Const clStock As Short = 9
    Private Const clLogicalStock As Short = 10
    Private Const clSecondAmount As Short = 11
    Private Const clSecondUnit As Short = 12
    Private Const clUnitsRatio As Short = 13
    Private Const clAmount As Short = 14
    Private Const clCountUnit As Short = 15
    Private Const clFee As Short = 16
    Private Const clPrice As Short = 17
    Private Const clItemDesc1 As Short = 18
    Private Const clItemDesc2 As Short = 19
    Private Const clItemDesc3 As Short = 20
    Private Const clItemDesc4 As Short = 21
    Private Const clRowDesc As Short = 22
    Private Const clBaseID As Short = 23
    Private Const clID As Short = 24
    Private Const clBOMid As Short = 25
    Private Const clItemRow As Short = 26
    Private Const clBatchYear As Short = 27
    ''' <summary>
    ''' This value lies outside the 1-to-27 run; as a Short it must stay within -32768 to 32767.
    ''' </summary>
    Private Const telorans As Short = 5000

    Private clone1 As DataView

    Friend Sumoftakhfif As Long
    Private UserAcR As JMPUB.Pub1.typAccess
    Private port As String

    ''' <summary>
    ''' A Byte holds 0 to 255, and assigning a value outside that range raises an OverflowException.
    ''' </summary>
    Private Cstate As Byte
    Private idGRDB As Integer

    Public BaseIdGRDB As String

    Private ErrLevel As Short
    Private Repositorylookupindex As Integer


    ''' <summary>
    ''' Both tables are created empty with the form, so they are not Nothing unless reassigned.
    ''' </summary>
    Private JASteps As New DataTable
    Private JRSteps As New DataTable


    Private clickedPoint As Point

    Private rowToBeUpdatedGrid1 As Integer
    Private rowToBeUpdatedGrid2 As Integer
End Class

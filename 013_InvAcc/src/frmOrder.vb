' Declares the controls and form-level state of an order entry form built on a DevExpress
' XtraForm, with standard Windows Forms buttons, labels, text boxes, combo boxes, group boxes, a
' tab page and a timer. The Imports let members of basTrnsl and basArian be called without
' qualifying them. Controls are declared WithEvents so handlers can bind with Handles clauses, and
' the flags, strings and counters after them hold state that the form's methods share between
' events.
Imports ACCOUNTEXPLORER.basTrnsl
Imports ACCOUNTEXPLORER.basArian

'--------------------------------------------------------
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmOrder
    Inherits DevExpress.XtraEditors.XtraForm
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' With WithEvents, assigning a new control instance to one of these fields moves any
    ''' Handles-bound event handlers from the old object to the new one. Replacing a control by hand
    ''' keeps its handlers only for that reason.
    ''' </summary>
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can read and change the
    ''' form's controls directly without marshalling calls.
    ''' </summary>
    Friend WithEvents tmrAlarm As System.Windows.Forms.Timer
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PInssuranceCondition As System.Windows.Forms.TextBox
    Friend WithEvents PInssuranceNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
    Friend WithEvents PDocumentNumber As System.Windows.Forms.TextBox
    Friend WithEvents PRial As System.Windows.Forms.TextBox
    Friend WithEvents PConvertNumber As System.Windows.Forms.TextBox
    Friend WithEvents PArz As System.Windows.Forms.TextBox
    Friend WithEvents _Label4_1 As System.Windows.Forms.Label
    Friend WithEvents _Label4_0 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents fraPrice As System.Windows.Forms.GroupBox
    Friend WithEvents PNumber As System.Windows.Forms.TextBox
    Friend WithEvents PLicenceNumber As System.Windows.Forms.TextBox
    Friend WithEvents PRegisterNumber As System.Windows.Forms.TextBox
    Friend WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Friend WithEvents tNumber As System.Windows.Forms.TextBox
    Friend WithEvents PArzType As System.Windows.Forms.ComboBox
    Friend WithEvents tArzType As System.Windows.Forms.ComboBox
    Friend WithEvents PTransactionType As System.Windows.Forms.ComboBox
    Friend WithEvents PConditionType As System.Windows.Forms.ComboBox
    Friend WithEvents PRegisterType As System.Windows.Forms.ComboBox
    Friend WithEvents PContractType As System.Windows.Forms.ComboBox
    Friend WithEvents PCountry As System.Windows.Forms.ComboBox
    Friend WithEvents PRequestType As System.Windows.Forms.ComboBox
    Friend WithEvents tPackingType As System.Windows.Forms.ComboBox
    Friend WithEvents tCountry As System.Windows.Forms.ComboBox
    Friend WithEvents tLeaveCustom As System.Windows.Forms.ComboBox
    Friend WithEvents tConditionType As System.Windows.Forms.ComboBox
    Friend WithEvents TransVic As System.Windows.Forms.ComboBox
    Friend WithEvents tDestCustom As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A class-level Dim is Private, so these fields are visible only inside the form. Boolean
    ''' fields start as False until a method sets them.
    ''' </summary>
    Dim FirstFloaded As Boolean
    Dim ModFlag As Boolean '-----اگراطلاعات قابل ویرایش باشد برابر با یک است
    Dim RepositionFlag As Boolean '-----اگر مقادیر فیلد های کمبو تکراری باشند این فلگ یک می شود 
    Dim AddMark As Boolean
    Dim TempOrderCode As String
    ''' <summary>
    ''' Held as a String rather than a number, so any arithmetic on it relies on Visual Basic
    ''' converting the text at run time.
    ''' </summary>
    Dim RecCount As String
    Dim Pos As Integer
    Dim UserAcR As JMPUB.Pub1.typAccess

    '---------------------------
    Dim varDetailDescChangeFlag As Boolean
    '---------------------------
    Dim flag As Boolean
    Dim sellCompFlag As Boolean
    Dim prodatebol As Boolean ' ADDED FOR HESAB MOEAIN BUDJE MAHSOOSAT
    Dim ControlPress_ As Boolean
    Dim OldCaption As String
    ''' <summary>
    ''' Public, so other forms or modules in the assembly can read or set this Integer directly on
    ''' the form instance. It starts at 0 until assigned.
    ''' </summary>
    Public idGrdb_temp As Integer
    ''' <summary>
    ''' A Short holds values from -32768 to 32767 and starts at 0.
    ''' </summary>
    Dim ErrLevel As Short

End Class
'--------------------------------------------------------

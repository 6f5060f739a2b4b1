' Checks two date fields and a numeric tolerance, then runs a stored procedure through ExecuteX
' with those values plus the system, user and financial-year identifiers. The key handlers pass
' each keystroke through PrgKeyPress in date mode and drop the key when it comes back as zero.
Option Strict Off
Option Explicit On

imports JMPUB.Pub1
imports JMPUB.Tools
imports JMPUB.SQLLib
imports JMPUB.DateConvert
imports JMPUB.mduRS
Friend Class frmBucketDoc
    Inherits DevExpress.XtraEditors.XtraForm
    Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
        Dim Param As String
        Dim TolerenceValue As Double

        On Error GoTo err_Renamed

        ' A date is rejected when it is blank or DtoN returns a negative value; Or evaluates both
        ' sides, so DtoN runs even on blank text.
        If DtoN((mskRDDate.Text)) < 0 Or Trim(mskRDDate.Text) = vbNullString Then
            MsgBox("تاريخ رسيد / تحويل اشتباه است")
            Exit Sub
        End If

        If DtoN((mskDocDate.Text)) < 0 Or Trim(mskDocDate.Text) = vbNullString Then
            MsgBox("تاريخ سند اشتباه است")
            Exit Sub
        End If

        ' Parsing uses the invariant culture, so "0.5" passes while "0,5" fails, and a failure
        ' stops before anything runs.
        If Not Double.TryParse(Trim(Tolerence.Text), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, TolerenceValue) Then
            MsgBox("ميزان مغايرت اشتباه است")
            Exit Sub
        End If

        ' The values are joined straight into the SQL text; dates go in as DtoN numbers and the
        ' tolerance as the trimmed text that passed parsing.
        Param = "Exec C_spAutoBadBucketDocGen " & "@SysCode=" & objConnect.SystemCode & ", " & "@UserCode=" & MyUserCode & "," & "@Finance=" & objYear.Financyear & "," & "@DocDate=" & DtoN(mskDocDate.Text) & "," & "@LastRdDate=" & DtoN(mskRDDate.Text) & "," & "@Tolerence=" & Trim(Tolerence.Text)

        ' A negative ExecuteX result only ends the handler; no message is shown here.
        If ExecuteX(Param) < 0 Then Exit Sub

        Exit Sub

err_Renamed:
        ' Any runtime error in the handler lands here and shows the error number joined directly
        ' to its description.
        MsgBox(Err.Number & Err.Description)

    End Sub

    Private Sub frmBucketDoc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CFP(Me)
    End Sub

    Private Sub mskDocDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles mskDocDate.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Date)
        ' A zero from PrgKeyPress marks the key as handled so it is dropped; otherwise the
        ' possibly changed key is written back.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
    End Sub


    Private Sub mskRDDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles mskRDDate.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Date)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
    End Sub


    Private Sub Tolerence_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Tolerence.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' The tolerance box also uses date mode, so it accepts only what PrgKeyPress allows for
        ' dates.
        PrgKeyPress(KeyAscii, KeyMode.Date)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
    End Sub
End Class

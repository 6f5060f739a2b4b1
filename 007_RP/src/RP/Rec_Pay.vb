' Keeps program-wide state in public module fields, such as the financial year, a suggested
' temporary document number and limits on temporary documents. DocVision stores its two arguments
' for other code to read, and ArticleHelp loads A_ArticleIdent before it touches the description
' box.
Imports JMPUB

Namespace RP
Module Rec_Pay


    Public Const LocalDb_ As String = ""

    Public Const ThisSystem As Short = 4
    Public Const ThisSystemName As String = "سيستم دريافت و پرداخت"
    Public fvpFinancYear As String
    Public fvpTempDocNo As Int32 '(برای مواقعی که شماره سند پیشنهادی است
    Public fvpArticleDesc As String '(برای نمایش توضیحات ارتیکل جهت کاربر
    Public TotalDoc As Short 'حداکثر تعداد سند موقت
    Public MaxDocDate As Integer 'حداکثر تاریخ سند موقت
    '--------------------------------------------DocVision----------------------------
    Sub DocVision(ByRef FinancYear As String, ByRef TempDocNo As Short)
        fvpFinancYear = FinancYear
        ' The Short argument widens into this Int32 field, so every TempDocNo value fits.
        fvpTempDocNo = TempDocNo
    End Sub
    '--------------------------------------------ArticleHelp----------------------------
    Sub ArticleHelp(ByRef OutDesc As TextBox)
        Dim A_ArticleIdent As DataTable = SQLLib.UseX("A_ArticleIdent")
        ' An empty table ends the method after an information message, and neither fvpArticleDesc
        ' nor OutDesc is changed.
        If A_ArticleIdent.Rows.Count = 0 Then
            Message.Msg("آرتيكل ثابتي  معرفي  نشده است", MsgBoxStyle.Information Or MsgBoxStyle.SystemModal)
            Exit Sub
        End If
        fvpArticleDesc = ""
        If fvpArticleDesc <> "" Then
            OutDesc.Text = fvpArticleDesc
        End If
    End Sub

    ''' <summary>
    ''' No code in this module assigns these fields, so any caller in the program can read or set
    ''' them.
    ''' </summary>
    Public StartDocNo As Short
    Public EndDocNo As Short

End Module
End Namespace

' Resource: the library's texts by number.
Public Module Resource
    ''' <summary>
    ''' Any index without a case, including negative ones, falls through to the empty string.
    ''' </summary>
    Public Function var_result_item(ByVal Index As Integer) As String
        Select Case Index
            Case 12 : Return "تغييرات ذخيره نشده از بين مي رود. ادامه مي دهيد؟"
            Case 15 : Return "جديد"
            Case 16 : Return "عدم دسترسي"
        End Select
        Return ""
    End Function
End Module

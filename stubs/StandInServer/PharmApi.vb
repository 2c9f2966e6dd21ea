' Stand-in for the pharmacy web API at pUrl (cls_WebApi): pm_prlogin.php and pm_prsms_api.php,
' answered from the member, branch, chapter and pharmacy records of standin.txt.
Friend Module PharmApi
    ' "11" for an unknown ID, "12" for a wrong password, else the fields as ApiLogIn reads them:
    ' 0 status, 1 ID, 2 member code, 3 pharmacy, 4 name, 5 to 7 organisation ids, 9 start page,
    ' 10 SMS ID after "PWBS_", 11 SMS password.
    Friend Function ApiLogin(dictForm As Dictionary(Of String, String)) As String
        For Each arrMember As String() In Rows("member")
            If arrMember(1) = Field(dictForm, "sLoginID") Then
                If arrMember(2) <> Field(dictForm, "sLoginPW") Then Return "12"
                Return String.Join("^", "00", arrMember(1), arrMember(3), arrMember(4), arrMember(5), arrMember(6), arrMember(7), arrMember(8), "", arrMember(9), arrMember(10), arrMember(11))
            End If
        Next
        Return "11"
    End Function

    ' Without OrgID1 the branches (code^name), with OrgID1 its chapters (code^name), with OrgID2 too
    ' the chapter's pharmacies (check^mobile^name); rows joined by |, NONE when there is none.
    Friend Function ApiOrgs(dictForm As Dictionary(Of String, String)) As String
        Dim sOrg1 As String = Field(dictForm, "OrgID1")
        Dim sOrg2 As String = Field(dictForm, "OrgID2")
        Dim lstRows As New List(Of String)

        If sOrg1 = "" Then
            For Each arr As String() In Rows("branch")
                lstRows.Add(arr(1) & "^" & arr(2))
            Next
        ElseIf sOrg2 = "" Then
            For Each arr As String() In Rows("chapter")
                If arr(1) = sOrg1 Then lstRows.Add(arr(2) & "^" & arr(3))
            Next
        Else
            For Each arr As String() In Rows("pharmacy")
                If arr(1) = sOrg1 AndAlso arr(2) = sOrg2 Then lstRows.Add("0^" & arr(3) & "^" & arr(4))
            Next
        End If
        Return If(lstRows.Count = 0, "NONE", String.Join("|", lstRows))
    End Function
End Module

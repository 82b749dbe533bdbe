' Tests of the start chain: the login and the exam list.
Public Class ExamChainTests

    <Fact>
    Public Sub Login_RefusesAnUnknownCodeAndLoadsTheCandidateAndCentreOfAKnownOne()
        objGlobalCandidate = Nothing
        Using frm As New frmLogin, objAnswerer As New MessageAnswerer
            frm.Show()
            frm.txtCandidateCode.Text = "X999"
            frm.btnLogin.PerformClick()
            Assert.Equal({"The candidate code is not known."}, objAnswerer.Texts.ToArray)
            Assert.Null(objGlobalCandidate)

            frm.txtCandidateCode.Text = "E1001"
            frm.btnLogin.PerformClick()
            Assert.Equal({"John Smith", "127.0.0.1"}, {objGlobalCandidate.CAN_Name, objGlobalCenter.Tcnt_IP})
            Assert.False(frm.Visible)
            Application.OpenForms("frmExamList").Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub ExamList_ListsTheSeededExamsInTheCandidatesLanguage()
        objGlobalCandidate = New Candidate With {.CAN_ID = 1, .CAN_Code = "A1001", .CAN_Name = "ليلى حسن", .CAN_Language = Language.Arabic}
        Using frm As New frmExamList
            frm.Show()
            Dim arrNames As New List(Of String)
            For Each ctl As Control In frm.TableLayoutExams.Controls
                If TypeOf ctl Is Button AndAlso ctl IsNot frm.btnStartExam Then arrNames.Add(ctl.Text.Trim)
            Next
            Assert.Equal({"قواعد البيانات", "الجداول الإلكترونية", "الإنترنت والبريد الإلكتروني", "تقنية المعلومات", "العروض التقديمية", "الطباعة", "معالجة النصوص"}, arrNames.ToArray)
        End Using
    End Sub

End Class

''' <summary>
''' Grades one exam part by inspecting an Access database the candidate worked in, using Access
''' automation and DAO. StartPart looks up the part's file path, keeps it in strDBPath and opens
''' that file in the inherited Access application. CorrectPart must run after StartPart, because
''' CheckOpen and the SQL queries in Question3 to Question5 all rely on that path. Each QuestionN
''' checks one structure or data requirement, then either adds that sub-question's mark to
''' Can_Part_Mark or reports the sub-question, using ids 282 to 291 and 294. CorrectPart then folds
''' the part mark into the candidate's overall mark.
''' </summary>
Public Class Part_27
    Inherits PartsBase

    Public Sub New()
        MyBase.New()
    End Sub

#Region "Start Part Over Ride"
    Public Overrides Sub StartPart(ByVal intPartID As Integer)
        Dim dtbQuestionsData As DataTable
        Dim drwQuestionData As DataRow()

        ' The returned table may hold rows for several parts, so it is filtered by part id below.
        ' If no row matches, indexing row 0 throws before any database is opened.
        dtbQuestionsData = GlobalMethods.IntStartPartAccess(intPartID)

        drwQuestionData = dtbQuestionsData.Select("tefl_texp_id_ExamsParts2013 = " & intPartID)

        ' The path is stored because CheckOpen compares the open database against it and Question3
        ' to Question5 query the file through it directly.
        strDBPath = CStr(drwQuestionData(0)("tefl_filePath"))

        ' The file is opened non-exclusively with an empty password.
        objAccessApplication.OpenCurrentDatabase(drwQuestionData(0)("tefl_filePath"), False, "")

    End Sub
#End Region

#Region "Correct Part Over Ride"
    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        Try
            MyBase.CorrectPart(intPartID)
            ' The part mark is reset before grading because every QuestionN only adds to it.
            objGlobalCandidate.Can_Part_Mark = 0

            ' When CheckOpen fails, it has already reported every sub-question, so no question
            ' runs and the part mark stays 0.
            If (CheckOpen() = True) Then
                Question1()
                Question2()
                Question3()
                Question4()
                Question5()

            End If

            ' Each part contributes an equal share of the overall mark. For example, a part mark
            ' of 10 with 5 exam parts adds 2. This line also runs when CheckOpen returned False,
            ' and then it adds 0.
            objGlobalCandidate.Can_Mark = objGlobalCandidate.Can_Mark + (objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO)

        Catch ex As Exception
            ' The COM error code identifies the case where the Access automation server is gone.
            ' The part is then reported in full and logged instead of rethrown.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                ' Ids 282 to 291 plus 294 are exactly the sub-questions graded by Question1 to
                ' Question5, so this loop reports the whole part.
                For intIndex As Integer = 282 To 291 Step 1
                    ReportQuestion(intIndex)
                Next
                ReportQuestion(294)
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
            Else
                Throw ex
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Returns True only when workspace 0 has at least one open database and the current database's
    ''' name matches strDBPath, ignoring case. In every other case it reports all sub-questions
    ''' before returning False, so callers need not report them again.
    ''' </summary>
    Private Function CheckOpen() As Boolean
        Try
            If (objAccessApplication.DBEngine.Workspaces(0).Databases.Count > 0) Then
                If (objAccessApplication.CurrentDb.Name.ToLower = LCase(strDBPath)) Then

                    Return True
                End If
                For intIndex As Integer = 282 To 291 Step 1
                    ReportQuestion(intIndex)
                Next
                ReportQuestion(294)
                Return False
            Else
                For intIndex As Integer = 282 To 291 Step 1
                    ReportQuestion(intIndex)
                Next
                ReportQuestion(294)
                Return False
            End If
        Catch ex As Exception
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                For intIndex As Integer = 282 To 291 Step 1
                    ReportQuestion(intIndex)
                Next
                ReportQuestion(294)
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Return False
            Else
                Throw ex
            End If
        End Try

    End Function
#End Region

#Region "Question Specific Code"

    ''' <summary>
    ''' Sub-question 283 only requires the expected table to exist. Sub-question 282 also requires
    ''' exactly one field with the expected name, size 45 and type code 10.
    ''' </summary>
    Private Sub Question1()
        Dim blnHasAcademies As Boolean
        Dim blnStructure As Boolean
        Dim objTable As dao.TableDef
        Try
            blnHasAcademies = False
            blnStructure = False
            For Each objTable In objAccessApplication.CurrentDb.TableDefs
                With objTable
                    ' Tables with any attribute flag set are skipped, so only tables with
                    ' Attributes equal to 0 are considered.
                    If .Attributes = 0 Then
                        If .Name = "الأكاديميات" Then
                            blnHasAcademies = True
                            If (.Fields.Count = 1 And .Fields(0).Name = "أسماء الأكاديميات" And .Fields(0).Size = 45 And .Fields(0).Type = 10) Then
                                blnStructure = True
                            End If

                            ' Only the first table with the expected name is examined.
                            Exit For
                        End If
                    End If
                End With
            Next
            If (blnStructure = True) Then
                objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(GetSubQuestionMark(282))
            Else
                ReportQuestion(282)
            End If
            If (blnHasAcademies = True) Then
                objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(GetSubQuestionMark(283))
            Else
                ReportQuestion(283)
            End If
        Catch ex As Exception
            ReportQuestion(282)
            ReportQuestion(283)
        End Try
    End Sub

    ''' <summary>
    ''' Each entry encodes "name;type;size" for the field at the same position, and grades
    ''' sub-question 284 plus that position. The array has a fifth slot, but only four entries are
    ''' filled and read.
    ''' </summary>
    Private Sub Question2()
        Try
            Dim arrStructure(4) As String
            arrStructure(0) = "رقم المادة;3;2"
            arrStructure(1) = "اسم المادة;10;55"
            arrStructure(2) = "حقل المادة;12;0"
            arrStructure(3) = "تم التأكيد;1;1"
            Dim arrTempStructure() As String
            Dim blnStructure As Boolean
            Dim blnHasTable As Boolean
            Dim blnIndex As Boolean
            Dim objTable As dao.TableDef
            Dim objField As dao.Field
            Dim objIndex As dao.Index
            blnHasTable = False
            blnIndex = False
            For Each objTable In objAccessApplication.CurrentDb.TableDefs
                With objTable
                    If .Attributes = 0 Then
                        If .Name = "المواد المطروحة" Then
                            blnHasTable = True
                            ' Only the existing fields, up to four of them, are compared. For
                            ' example, a table with 2 fields grades 284 and 285 here, and the
                            ' block below reports 286 and 287.
                            For intIndex As Integer = 0 To Math.Min(.Fields.Count - 1, 3) Step 1
                                arrTempStructure = arrStructure(intIndex).Split(";")
                                objField = .Fields(intIndex)
                                With objField

                                    blnStructure = (.Name = arrTempStructure(0) And .Type = arrTempStructure(1) And .Size = arrTempStructure(2))
                                    ' The first field must also be the first field of some index
                                    ' on the table, so a key field without an index loses
                                    ' sub-question 284.
                                    If (intIndex = 0) Then
                                        For Each objIndex In objTable.Indexes
                                            If CType(objIndex.Fields(0), dao.Field).Name = "رقم المادة" Then
                                                blnIndex = True
                                                Exit For
                                            End If
                                        Next
                                        blnStructure = blnStructure And blnIndex
                                    End If

                                    If (blnStructure = True) Then
                                        objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(GetSubQuestionMark(284 + intIndex))
                                    Else
                                        ReportQuestion(284 + intIndex)
                                    End If


                                End With

                            Next

                            ' When the table has fewer than four fields, the remaining ids are
                            ' reported. When it has more than four, this loop runs zero times.
                            If (.Fields.Count - 1 <> 3) Then
                                For intIndex As Integer = .Fields.Count To 3 Step 1
                                    ReportQuestion(284 + intIndex)
                                Next
                            End If
                        End If
                    End If
                End With
            Next
            ' If the table is missing, all four of its sub-questions are reported.
            If (blnHasTable = False) Then
                For intIndex As Integer = 284 To 287 Step 1
                    ReportQuestion(intIndex)
                Next
            End If
        Catch ex As Exception
            For intIndex As Integer = 284 To 287 Step 1
                ReportQuestion(intIndex)
            Next
        End Try
    End Sub

    ''' <summary>
    ''' Sub-question 288 passes only if the first row returned has exactly four columns with the
    ''' expected values. Any other row is ignored.
    ''' </summary>
    Private Sub Question3()
        Dim tblTrainingProgram As DataTable
        Dim tblRowTrainingProgram As DataRow
        Try
            tblTrainingProgram = AccessExecuteSQLNewOffice(strDBPath, "select * from [البرنامج التدريبي]")

            If tblTrainingProgram IsNot Nothing Then
                If tblTrainingProgram.Rows.Count > 0 And tblTrainingProgram.Columns.Count = 4 Then
                    tblRowTrainingProgram = tblTrainingProgram.Rows(0)
                    If CheckNull(tblRowTrainingProgram(0)) = 33 And _
                            CheckNull(tblRowTrainingProgram(1)) = "مهارات الادارة" And _
                            CheckNull(tblRowTrainingProgram(2)) = "الثاني" And _
                            CheckNull(tblRowTrainingProgram(3)) = "85" Then
                        objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(GetSubQuestionMark(288))
                        ' Leaving here skips the ReportQuestion call that handles every failing
                        ' path below.
                        Exit Sub
                    End If
                End If

            End If
            ReportQuestion(288)

        Catch ex As Exception
            ReportQuestion(288)
        End Try
    End Sub

    ''' <summary>
    ''' Sub-question 289 is passed by the absence of a row pairing 6 with the given name.
    ''' Sub-question 290 is passed by the presence of a row pairing 4 with that name.
    ''' </summary>
    Private Sub Question4()
        Dim blnHasProperDataCenterds As Boolean
        Dim blnHasProperDataFreeeducation As Boolean
        Dim tblTblCenterds As DataTable
        Dim blnHasTable As Boolean

        Try
            ' The flag for 289 starts True, so a table that exists but is empty, or has fewer than
            ' two columns, still earns 289 while 290 is reported.
            blnHasProperDataCenterds = True
            blnHasProperDataFreeeducation = False
            blnHasTable = False

            tblTblCenterds = AccessExecuteSQLNewOffice(strDBPath, "select * from [المجامع]")

            ' A Nothing result is treated as a missing table, and both sub-questions are then
            ' reported.
            If tblTblCenterds IsNot Nothing Then
                blnHasTable = True
                If tblTblCenterds.Rows.Count > 0 And tblTblCenterds.Columns.Count >= 2 Then
                    For Each drwOffice As DataRow In tblTblCenterds.Rows
                        If CheckNull(drwOffice(0)) = 6 And CheckNull(drwOffice(1)) = "سيما" Then
                            blnHasProperDataCenterds = False
                        End If
                        If CheckNull(drwOffice(0)) = 4 And CheckNull(drwOffice(1)) = "سيما" Then
                            blnHasProperDataFreeeducation = True
                        End If
                    Next
                End If
            End If
            If blnHasProperDataCenterds And blnHasTable = True Then
                objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(GetSubQuestionMark(289))
            Else
                ReportQuestion(289)
            End If
            If blnHasProperDataFreeeducation And blnHasTable = True Then
                objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(GetSubQuestionMark(290))
            Else
                ReportQuestion(290)
            End If

        Catch ex As Exception
            ReportQuestion(289)
            ReportQuestion(290)
        End Try
    End Sub

    ''' <summary>
    ''' Only the first row of the options table is read. Column 0 decides sub-question 291, and
    ''' column 1 must equal the expected text for sub-question 294.
    ''' </summary>
    Private Sub Question5()
        Dim blnLessonBuilding As Boolean
        Dim blnProperOptions As Boolean
        Dim blnHasOptions As Boolean
        Dim tblOptions As DataTable
        Dim drwOptions As DataRow
        Try
            blnLessonBuilding = False
            blnProperOptions = False
            blnHasOptions = False
            tblOptions = AccessExecuteSQLNewOffice(strDBPath, "select * from [options]")

            If tblOptions IsNot Nothing Then
                If tblOptions.Rows.Count >= 1 Then
                    blnHasOptions = True
                    drwOptions = tblOptions.Rows(0)
                    ' If column 0 is DBNull, CBool throws, and the catch block reports both
                    ' sub-questions.
                    blnLessonBuilding = CBool(drwOptions(0))
                    blnProperOptions = CBool(IIf(CheckNull(drwOptions(1)) = "جدول", True, False))
                End If
            End If

            ' Without a row, both flags stay False, so both sub-questions are reported.
            If blnLessonBuilding And blnHasOptions Then
                objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(GetSubQuestionMark(291))
            Else
                ReportQuestion(291)
            End If
            If blnProperOptions And blnHasOptions Then
                objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(GetSubQuestionMark(294))
            Else
                ReportQuestion(294)
            End If
        Catch ex As Exception
            ReportQuestion(291)
            ReportQuestion(294)
        End Try
    End Sub
#End Region

End Class

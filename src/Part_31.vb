''' <summary>
''' Grades one exam part by opening the candidate's Access database and checking its tables, data
''' and forms. StartPart looks up the database path for the part, keeps it in strDBPath and opens
''' the file. CorrectPart confirms that this same file is still the current database and checks the
''' open form first. It then closes and reopens the database and runs the table and data checks.
''' Each check adds the mark of a numbered sub-question (332 to 342) to Can_Part_Mark when it passes
''' and reports that number as failed otherwise; the part's total is then added to the candidate's
''' mark as its share of all parts.
''' </summary>
Public Class Part_31
    Inherits PartsBase

    ''' <summary>
    ''' Set only by Question5 and read by CorrectPart after the other checks, so the form result can
    ''' be marked under ID 342 after the database has been reopened.
    ''' </summary>
    Private bQuestion As Boolean = False

    Public Overrides Sub StartPart(intPartID As Integer)

        '------------------------------------------------------- Get DB path from CIT2013 Database------------------------------------------------------------------------------
        Dim dtbStartDB As DataTable = IntStartPartAccess(intPartID)

        ' At least one row must match the part ID, because the next lines read rowsStart(0)
        ' without a check and would throw on an empty result.
        Dim rowsStart As DataRow() = dtbStartDB.Select("tefl_texp_id_ExamsParts2013 = " & intPartID)
        ' strDBPath is kept because CheckOpen compares it with the current database name, and the
        ' reopen loop and every SQL query in the questions use it.
        strDBPath = rowsStart(0)("tefl_filePath")
        objAccessApplication.OpenCurrentDatabase(rowsStart(0)("tefl_filePath"), False, "")

    End Sub

    Public Overrides Sub CorrectPart(intPartID As Integer)
        Try

            'Call the original function
            MyBase.CorrectPart(intPartID)

            'Begin with Zero
            objGlobalCandidate.Can_Part_Mark = 0

            'Call the Class Module

            If CheckOpen() = True Then

                ' Question5 has to run before the close and reopen below, because it reads which
                ' forms are loaded, and closing the current database closes its open forms.
                Question5()

                Try
                    ' The loop closes the current database and its first workspace until no
                    ' database is left in that workspace. The one-second pause gives Access time
                    ' to release the file before the count is read again.
                    Do While objAccessApplication.DBEngine.Workspaces(0).Databases.Count > 0
                        objAccessApplication.CloseCurrentDatabase()
                        System.Threading.Thread.Sleep(1000)
                        objAccessApplication.DBEngine.Workspaces(0).Close
                        If objAccessApplication.DBEngine.Workspaces(0).Databases.Count = 0 Then
                            Exit Do
                        End If
                    Loop
                    ' The database is reopened from strDBPath until the workspace holds one again,
                    ' so Question1 to Question4 read a freshly opened database.
                    Do While objAccessApplication.DBEngine.Workspaces(0).Databases.Count = 0
                        objAccessApplication.OpenCurrentDatabase(strDBPath, False, "")
                        System.Threading.Thread.Sleep(1000)
                    Loop
                Catch ex As Exception
                    ' Any error while closing or reopening is absorbed after a two-second pause,
                    ' and grading goes on with whatever database state results.
                    System.Threading.Thread.Sleep(2000)
                End Try

                Question1()

                Question2()

                Question3()

                Question4()

                If bQuestion = True Then
                    ' The form check passed earlier in Question5, but its mark is only added here,
                    ' after the table checks.
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(342))
                Else
                    ReportQuestion(342, False)
                End If

            End If

            ' The part mark is scaled by the number of exam parts: for example, a part mark of 8
            ' in an exam with 4 parts adds 2. If CheckOpen failed, the part mark is still 0 here
            ' and nothing is added.
            objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO

        Catch ex As Exception
            ' Only this COM error code, raised when the database application can no longer be
            ' reached, is handled here; any other error goes up to the caller.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then

                 ' The text for key 81 has its "@@@" placeholder replaced with the part number.
                 ' All of the part's IDs from 332 to 342 are then reported as failed, and the
                 ' exception is logged.
                 EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.Nothing).Replace("@@@", intPartNumber), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation, Windows.Forms.FormStartPosition.CenterScreen, False)  ' "برجاء مراجعة المكتب التعليمي ذو الصلة"

                For intError As Integer = 332 To 342
                    ReportQuestion(intError, False)
                Next

                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
            Else
                Throw ex
            End If
        End Try
    End Sub

    '====================================================== Check the Document is opened==========================================================

    Private Function CheckOpen() As Boolean

        Try
            ' The check passes only when a database is open and its name matches strDBPath. In
            ' every other case, all IDs 332 to 342 are reported as failed and False is returned,
            ' so CorrectPart skips all questions and adds a zero part mark.
            If objAccessApplication.DBEngine.Workspaces(0).Databases.Count > 0 Then
                ' The path is compared without regard to case.
                If objAccessApplication.CurrentDb.Name.ToLower = LCase(strDBPath) Then
                    Return True
                End If
                For intError As Integer = 332 To 342
                    ReportQuestion(intError, False)
                Next
                Return False
            Else

                For intError As Integer = 332 To 342
                    ReportQuestion(intError, False)
                Next

                Return False
            End If
        Catch ex As Exception
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then

                ' This handles the same COM error as CorrectPart: the message is shown, every ID
                ' is reported as failed, the error is logged and False is returned instead of the
                ' error being thrown.
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.Nothing).Replace("@@@", intPartNumber), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation, Windows.Forms.FormStartPosition.CenterScreen, False)  ' "برجاء مراجعة المكتب التعليمي ذو الصلة"

                For intError As Integer = 332 To 342
                    ReportQuestion(intError, False)
                Next

                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)

                Return False
            Else
                Throw ex
            End If
        End Try

    End Function

    '======================================================Question 1=======================================================================================
    Private Sub Question1()
        Try

            ' Each entry is "name;type;size" for the field expected at that position, in the order
            ' used to derive IDs 332, 333 and 334.
            Dim strArrMainTable(2) As String

            strArrMainTable(0) = "رمز الشركة;3;2"
            strArrMainTable(1) = "اسم الشركة;10;55"
            strArrMainTable(2) = "الدولة;10;40"

            Dim blnMainTable As Boolean = False
            Dim blnCodeExists As Boolean = False

            For Each objTableDef As DAO.TableDef In objAccessApplication.CurrentDb.TableDefs
                ' Attributes equal to 0 means no flags are set, which leaves out Access system
                ' tables and linked tables.
                If objTableDef.Attributes = 0 Then

                    Const strTableName As String = "الشركات الزميلة"

                    If objTableDef.Name = strTableName Then

                        blnMainTable = True

                        ' At most the first three fields are compared by position, so a correct
                        ' field stored at the wrong position fails. Field i is graded under ID 332
                        ' + i.
                        For intField As Integer = 0 To Math.Min(objTableDef.Fields.Count - 1, 2)
                            Dim strArrColumnDetails As String() = strArrMainTable(intField).Split(";")
                            Dim objField As DAO.Field = objTableDef.Fields(intField)
                            With objField
                                ' Name, type code and size must all match. The type code and size
                                ' from the spec strings are converted implicitly for the
                                ' comparison, so a correct name with a size of 50 instead of 55
                                ' fails ID 333.
                                Dim blnCorrectField As Boolean = .Name = strArrColumnDetails(0) And .Type = strArrColumnDetails(1) And .Size = strArrColumnDetails(2)
                                If blnCorrectField = True Then
                                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(332 + intField))
                                Else
                                    ReportQuestion(332 + intField, False)
                                End If
                            End With
                        Next

                        If objTableDef.Fields.Count - 1 <> 2 Then
                            ' This reports the expected positions from the first missing one up
                            ' to position 2; with two fields, for example, it reports 334.
                            For intI As Integer = objTableDef.Fields.Count To 2
                                ReportQuestion(332 + intI, False)
                            Next
                        End If

                        ' The first index whose first field is the code field earns ID 335. Exit
                        ' For stops the loop there, so the mark is added only once even if several
                        ' indexes qualify.
                        For Each objTableIndex As DAO.Index In objTableDef.Indexes

                            ' Primary Key Field: رمز الشركة
                            If CType(objTableIndex.Fields(0), DAO.Field).Name = "رمز الشركة" Then
                                blnCodeExists = True

                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(335))

                                Exit For
                            End If

                        Next

                        If Not blnCodeExists Then
                            ReportQuestion(335, False)
                        End If

                    End If

                End If
            Next

            ' If no user table has the expected name, all four IDs of this question are reported
            ' as failed.
            If Not blnMainTable Then
                For intError As Integer = 332 To 335
                    ReportQuestion(intError, False)
                Next

            End If

        Catch ex As Exception
            ' Marks already added before an error stay in Can_Part_Mark, while all four IDs are
            ' still reported here.
            For intError As Integer = 332 To 335
                ReportQuestion(intError, False)
            Next

        End Try
    End Sub

    '=======================================================Question 2==============================================================================

    Private Sub Question2()
        Try

            Dim blnRangeExists As Boolean = True

            Dim blnOrgOut As Boolean = True

            Dim blnOrgIn As Boolean = True

            Dim blnMainTable As Boolean = False

            For Each objTableDef As DAO.TableDef In objAccessApplication.CurrentDb.TableDefs
                If objTableDef.Attributes = 0 Then

                    Const strTableName As String = "امتحانات المجمع"

                    If objTableDef.Name = strTableName Then
                        Dim dtbYears As DataTable = AccessExecuteSQLNewOffice(strDBPath, "SELECT  * FROM [" & strTableName & "]")

                        ' The table only counts when the query returns at least one row and at
                        ' least four columns. Otherwise blnMainTable stays False, and IDs 336 to
                        ' 338 are reported after the loop.
                        If dtbYears IsNot Nothing AndAlso dtbYears.Rows.Count > 0 And dtbYears.Columns.Count >= 4 Then
                            blnMainTable = True

                            Dim strNotValid As String = "002;003;"

                            For Each drwYear As DataRow In dtbYears.Rows
                                If Not IsDBNull(drwYear(0)) Then
                                    ' InStr looks for the value anywhere inside "002;003;". For
                                    ' example, "003" is found at position 5 and fails ID 336,
                                    ' while "001" is not found and passes. Null values are
                                    ' skipped.
                                    If InStr(strNotValid, drwYear(0)) > 0 Then
                                        blnRangeExists = False

                                        Exit For
                                    End If
                                End If
                            Next

                            If blnRangeExists Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(336))
                            Else
                                ReportQuestion(336, False)
                            End If

                            For Each drwYear As DataRow In dtbYears.Rows
                                ' For ID 337, every row's fourth column must equal the building
                                ' text exactly; a single null or different value fails it.
                                If IsDBNull(drwYear(3)) Then
                                    blnOrgOut = False

                                    Exit For
                                Else
                                    If drwYear(3) <> "مبنى الأكاديميات" Then
                                        blnOrgOut = False

                                        Exit For
                                    End If
                                End If
                            Next

                            If blnOrgOut Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(337))
                            Else
                                ReportQuestion(337, False)
                            End If

                            For Each drwYear As DataRow In dtbYears.Rows
                                If IsDBNull(drwYear(1)) Then
                                    blnOrgIn = False

                                    Exit For
                                Else
                                    ' For ID 338, no row's second column may start or end with the
                                    ' given word; a null also fails.
                                    If CStr(drwYear(1)).StartsWith("متقدم") Or CStr(drwYear(1)).EndsWith("متقدم") Then
                                        blnOrgIn = False

                                        Exit For
                                    End If

                                End If
                            Next

                            If blnOrgIn Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(338))
                            Else
                                ReportQuestion(338, False)
                            End If

                            ' Only the first matching table that passes the size test is graded,
                            ' and the loop stops there.
                            Exit For

                        End If
                    End If

                End If
            Next

            If Not blnMainTable Then
                For intError As Integer = 336 To 338
                    ReportQuestion(intError, False)
                Next
            End If

        Catch ex As Exception
            For intError As Integer = 336 To 338
                ReportQuestion(intError, False)
            Next
        End Try

    End Sub

    '==============================================================Question 3==================================================================================

    Private Sub Question3()

        Try
            Dim blnCheck1 As Boolean = False
            Dim blnCheck2 As Boolean = False

            Dim strSql As String = "SELECT * from [امتحانات مستقبلية]"
            Dim dtbExams As DataTable = AccessExecuteSQLNewOffice(strDBPath, strSql)

            ' Exactly four columns are required. Two target rows are looked for anywhere in the
            ' table, each setting its own flag, so row order and extra rows make no difference.
            If dtbExams IsNot Nothing AndAlso dtbExams.Columns.Count = 4 Then
                For i As Integer = 0 To dtbExams.Rows.Count - 1
                    Dim curRow As DataRow = dtbExams.Rows(i)
                    If CheckNull(curRow(0)) = "الطابق الأول" And CheckNull(curRow(1)) = "خبير ادارة" And CheckNull(curRow(2)) = "7" And CheckNull(curRow(3)) = "14" Then
                        blnCheck1 = True
                    ElseIf CheckNull(curRow(0)) = "الطابق الثالث" And CheckNull(curRow(1)) = "مدرب محترف" And CheckNull(curRow(2)) = "19" And CheckNull(curRow(3)) = "19" Then
                        blnCheck2 = True
                    End If
                Next
            End If
            If blnCheck1 Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(339))
            Else
                ReportQuestion(339, False)
            End If

            If blnCheck2 Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(340))
            Else
                ReportQuestion(340, False)
            End If

        Catch ex As Exception
            ' If the query throws, both IDs are reported as failed.
            ReportQuestion(339, False)
            ReportQuestion(340, False)
        End Try
    End Sub

    '===========================================================Question 4========================================================================================
    Private Sub Question4()
        Try

            For Each objTableDef As DAO.TableDef In objAccessApplication.CurrentDb.TableDefs
                If objTableDef.Attributes = 0 Then
                    Const strTableName As String = "المشاركين الجدد"
                    If objTableDef.Name = strTableName Then
                        Dim dtbBain1 As DataTable = AccessExecuteSQLNewOffice(strDBPath, "select * from [" & strTableName & "]")
                        Dim dtbBain2 As DataTable = AccessExecuteSQLNewOffice(strDBPath, "select * from [الطلاب]")

                        If dtbBain1 IsNot Nothing And dtbBain2 IsNot Nothing Then

                            ' The first column of each row in the second table is compared with
                            ' the row at the same index in the new table. Any difference fails ID
                            ' 341 and ends the sub right away.
                            If dtbBain2.Rows.Count > 0 And dtbBain2.Columns.Count = dtbBain1.Columns.Count Then
                                For i As Integer = 0 To dtbBain2.Rows.Count - 1
                                    If dtbBain2.Rows(i).Item(0) <> dtbBain1.Rows(i).Item(0) Then
                                        ReportQuestion(341, False)
                                        Exit Sub
                                    End If
                                Next
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(341))
                                Exit Sub
                            ElseIf dtbBain2.Rows.Count <= 0 And dtbBain2.Columns.Count = dtbBain1.Columns.Count Then

                                ' When the second table is empty, matching column counts and an
                                ' equal name for the first column are enough to pass.
                                If dtbBain2.Columns(0).ColumnName = dtbBain1.Columns(0).ColumnName Then
                                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(341))
                                    Exit Sub
                                Else
                                    ReportQuestion(341, False)
                                    Exit Sub
                                End If

                            End If

                        End If

                    End If

                End If
            Next
            ' This is reached when the named table is not found or when the column counts differ.
            ' In both cases, ID 341 fails.
            ReportQuestion(341, False)
        Catch ex As Exception
            ReportQuestion(341, False)
        End Try
    End Sub

    '========================================================================Question5===============================================================================
    Private Sub Question5()
        Try

            ' The check passes when the named form is loaded and its RecordSource either is the
            ' certificates table itself or contains "FROM" followed by that table name, for
            ' example a SELECT query on it. Anything else, including an error, leaves bQuestion
            ' False.
            For Each frm In objAccessApplication.CurrentProject.AllForms
                If frm.Name = "شهادات صادرة" And frm.IsLoaded Then
                    If objAccessApplication.Forms.Item(frm.Name).RecordSource = "الشهادات" Or InStr(objAccessApplication.Forms.Item(frm.Name).RecordSource, "FROM الشهادات") > 0 Then
                        bQuestion = True
                        Exit Sub
                    End If
                End If
            Next
            bQuestion = False
        Catch ex As Exception
            bQuestion = False
        End Try

    End Sub

End Class

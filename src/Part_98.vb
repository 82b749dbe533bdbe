' Marks one exam part by inspecting the Access database the candidate worked in, driving a shared
' Access application through its DAO objects and reading table contents through
' AccessExecuteSQLNewOffice. StartPart opens the part's file and keeps its path in strDBPath,
' which every later check relies on. CorrectPart zeroes Can_Part_Mark and confirms through
' CheckOpen that this same file is still open. It runs Question5 first, because that check needs
' the form to be loaded, then closes and reopens the database and runs Question1 to Question4.
' Each check adds the marks of the sub-questions in 1223 to 1233 that it finds satisfied and
' reports the rest, and the summed part mark is divided by the exam's part count and added to
' Can_Mark.
Imports System.Data.SqlServerCe
Imports System.Runtime.InteropServices

Public Class Part_98
    Inherits PartsBase

    ''' <summary>
    ''' Holds the result of Question5 and is read afterwards in CorrectPart to award or report
    ''' sub-question 1233; Question5 sets it on every path, so a value from an earlier run is never
    ''' reused.
    ''' </summary>
    Dim bQuestion As Boolean = False
    Public Overrides Sub StartPart(intPartID As Integer)



        'Copy file to run folder
        Dim tblTemplates As DataTable = GlobalMethods.IntStartPartAccess(intPartID)
        ' Exactly one template row is expected for the part id; if none matches, selectedRow(0)
        ' throws.
        Dim selectedRow As DataRow() = tblTemplates.Select("tefl_texp_id_ExamsParts2013 = " & intPartID)
        ' Later checks read tables by this path and CheckOpen compares it with the open database's
        ' name.
        strDBPath = selectedRow(0).Item("tefl_filePath")

        'Open Database
        objAccessApplication.OpenCurrentDatabase(selectedRow(0).Item("tefl_filePath"))

    End Sub

    Public Overrides Sub CorrectPart(intPartID As Integer)
        Try
            MyBase.CorrectPart(intPartID)

            ' The part mark is rebuilt from zero, with each check adding its own sub-question
            ' marks.
            objGlobalCandidate.Can_Part_Mark = 0

            ' When CheckOpen returns False, it has already reported all eleven sub-questions, so
            ' the part adds nothing to Can_Mark.
            If CheckOpen() Then

                Question5()
                'Fix problem with access not opening for the first time & not locking out question 1
                Try
                    ' The first loop closes the current database and the workspace until no
                    ' databases remain. The second reopens strDBPath, pausing one second per try,
                    ' until one is listed. Any failure here only waits two seconds, and the checks
                    ' still run.
                    Do While objAccessApplication.DBEngine.Workspaces(0).Databases.Count > 0
                        objAccessApplication.CloseCurrentDatabase()
                        Threading.Thread.Sleep(1000)
                        objAccessApplication.DBEngine.Workspaces(0).Close()
                        If objAccessApplication.DBEngine.Workspaces(0).Databases.Count = 0 Then Exit Do
                    Loop
                    Do While objAccessApplication.DBEngine.Workspaces(0).Databases.Count = 0
                        objAccessApplication.OpenCurrentDatabase(strDBPath)
                        Threading.Thread.Sleep(1000)
                    Loop
                Catch exError As Exception
                    Threading.Thread.Sleep(2000)
                End Try
                Question1()
                Question2()
                Question3()
                Question4()

                ' The result of the form check is turned into a mark only here, after the reopen,
                ' and not inside Question5.
                If bQuestion = True Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1233))
                Else
                    ReportQuestion(1233)
                End If
            End If

            'Calculate Part Mark
            objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO
        Catch ex As Exception
            ' This error code means the Access process can no longer be reached, so every
            ' sub-question of this part (1223 to 1233) is reported. Any other exception is
            ' rethrown.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                ' Key 81's message has its @@@ placeholder replaced by the part number, and then
                ' every sub-question of the part is reported and the exception is logged instead
                ' of being raised.
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.Nothing).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                For i = 1223 To 1233
                    ReportQuestion(i)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
            Else
                Throw ex
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when a database is open and its name equals strDBPath, ignoring case. In
    ''' every other case, including the unreachable-Access COM error, it reports all sub-questions
    ''' from 1223 to 1233 and returns False. Any other exception is rethrown.
    ''' </summary>
    Private Function CheckOpen() As Boolean
        Try
            If objAccessApplication.DBEngine.Workspaces(0).Databases.Count > 0 Then
                ' Paths are compared without case.
                If objAccessApplication.CurrentDb.Name.ToLower = LCase(strDBPath) Then
                    Return True
                End If
                For i = 1223 To 1233
                    ReportQuestion(i)
                Next
                Return False
            Else
                For i = 1223 To 1233
                    ReportQuestion(i)
                Next
                Return False
            End If

        Catch ex As Exception
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.Nothing).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                For i = 1223 To 1233
                    ReportQuestion(i)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Return False
            Else
                Throw ex
            End If
        End Try
    End Function


    ''' <summary>
    ''' Grades sub-questions 1223 to 1226 on a table named "Sister Companies" with no attribute
    ''' flags set: its first three fields against the name;type;size triplets below, where 3 and 10
    ''' are the DAO integer and text types, and an index led by "Company Code".
    ''' </summary>
    Private Sub Question1()
        Try
            Dim strFields As String() = {"Company Code;3;2", "Company Name;10;55", "Country;10;50"}
            Dim bFieldsExists As Boolean = False
            Dim bIndexExists As Boolean = False
            For Each oTable As dao.TableDef In objAccessApplication.CurrentDb.TableDefs
                If oTable.Attributes = 0 AndAlso oTable.Name = "Sister Companies" Then
                    bFieldsExists = True
                    ' Math.Min stops the check at the third field, so extra fields are ignored.
                    ' With two fields, i runs 0 to 1 and the loop below reports only 1225. With no
                    ' fields, Math.Min gives -1 and nothing is checked here.
                    For i = 0 To Math.Min(oTable.Fields.Count - 1, 2)
                        Dim arrField As String() = strFields(i).Split(";")
                        With oTable.Fields(i)
                            ' Type and Size are compared with the text pieces of the triplet
                            ' through implicit conversion, and all three must match for the
                            ' sub-question to score.
                            If (.Name = arrField(0) And .Type = arrField(1) And .Size = arrField(2)) = True Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1223 + i))
                            Else
                                ReportQuestion(1223 + i)
                            End If
                        End With
                    Next
                    ' Reports the sub-questions of fields that do not exist. With 1 field, i runs
                    ' 1 to 2 and reports 1224 and 1225. With 5 fields, the range 5 To 2 is empty
                    ' and nothing more is reported.
                    If oTable.Fields.Count - 1 <> 2 Then
                        'Fields Count Not Equal 3 So Report The Missing Fields
                        For i = oTable.Fields.Count To 2
                            ReportQuestion(1223 + i)
                        Next
                    End If
                    ' Only the first field of each index is looked at, and the first index led by
                    ' "Company Code" awards 1226.
                    For Each objIndex As dao.Index In oTable.Indexes
                        If CType(objIndex.Fields(0), dao.Field).Name = "Company Code" Then
                            bIndexExists = True
                            objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1226))
                            Exit For
                        End If
                    Next
                    If bIndexExists = False Then ReportQuestion(1226)
                End If
            Next
            If bFieldsExists = False Then
                'Table Not Found So Report Question 1 2 3 4 
                For i = 1223 To 1226
                    ReportQuestion(i)
                Next
            End If
        Catch ex As Exception
            'Fields Not Add So Report Question 1 2 3 4 
            For i = 1223 To 1226
                ReportQuestion(i)
            Next
        End Try
    End Sub


    ''' <summary>
    ''' Grades sub-questions 1227 to 1229 on "AKMS Exams", which must hold at least one row and four
    ''' columns or all three are reported. The three checks are: no first-column value found in
    ''' "002;003;", every fourth-column value exactly "academies building", and no second-column
    ''' value starting or ending with "Advanced". A null fails the last two.
    ''' </summary>
    Private Sub Question2()
        Try
            Dim bAkmsExamsCode As Boolean = True
            Dim bAkmsExamsName As Boolean = True
            Dim bAkmsExamsType As Boolean = True
            Dim bAkmsExamsExists As Boolean = False
            For Each oTable As dao.TableDef In objAccessApplication.CurrentDb.TableDefs
                If oTable.Attributes = 0 AndAlso oTable.Name = "AKMS Exams" Then
                    objAccessApplication.CloseCurrentDatabase()
                    objAccessApplication.OpenCurrentDatabase(strDBPath)
                    Dim tableAkmsExams As DataTable = AccessExecuteSQLNewOffice(strDBPath, "SELECT  * FROM [AKMS Exams]")
                    If tableAkmsExams IsNot Nothing AndAlso tableAkmsExams.Rows.Count > 0 And tableAkmsExams.Columns.Count >= 4 Then
                        bAkmsExamsExists = True
                        Dim strCode = "002;003;"
                        For Each dataRowRecord As DataRow In tableAkmsExams.Rows
                            If Not IsDBNull(dataRowRecord(0)) Then
                                ' InStr tests for a substring, so a value such as "02" or "3" also
                                ' counts as one of the listed codes.
                                If InStr(strCode, dataRowRecord(0)) > 0 Then
                                    bAkmsExamsCode = False
                                    Exit For
                                End If
                            End If
                        Next
                        'Code
                        If bAkmsExamsCode = True Then
                            objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1227))
                        Else
                            ReportQuestion(1227)
                        End If
                        For Each dataRowRecord As DataRow In tableAkmsExams.Rows
                            If Not IsDBNull(dataRowRecord(3)) Then
                                If dataRowRecord(3) <> "academies building" Then
                                    bAkmsExamsName = False
                                    Exit For
                                End If
                            Else
                                bAkmsExamsName = False
                                Exit For
                            End If
                        Next
                        'Name
                        If bAkmsExamsName = True Then
                            objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1228))
                        Else
                            ReportQuestion(1228)
                        End If

                        For Each dataRowRecord As DataRow In tableAkmsExams.Rows
                            If Not IsDBNull(dataRowRecord(1)) Then
                                If CStr(dataRowRecord(1)).EndsWith("Advanced") = True Or CStr(dataRowRecord(1)).StartsWith("Advanced") Then
                                    bAkmsExamsType = False
                                    Exit For
                                End If
                            Else
                                bAkmsExamsType = False
                                Exit For
                            End If
                        Next
                        'Type
                        If bAkmsExamsType = True Then
                            objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1229))
                        Else
                            ReportQuestion(1229)
                        End If
                        Exit For
                    End If
                End If
            Next
            If bAkmsExamsExists = False Then
                For i = 1227 To 1229
                    ReportQuestion(i)
                Next
            End If
        Catch ex As Exception
            For i = 1227 To 1229
                ReportQuestion(i)
            Next
        End Try
    End Sub


    ''' <summary>
    ''' Grades 1230 and 1231 by looking for two exact rows in [Future Exams], which must return
    ''' exactly four columns. The rows may appear in any order and each is found on its own. If the
    ''' query cannot run, both sub-questions are reported.
    ''' </summary>
    Private Sub Question3()
        Try
            Dim blFirstFloor As Boolean = False
            Dim blSecondfloor As Boolean = False
            Dim strSQLExpert As String = "SELECT * from [Future Exams]"
            Dim table As DataTable
            table = AccessExecuteSQLNewOffice(strDBPath, strSQLExpert)
            If Not table Is Nothing Then
                If table.Columns.Count = 4 Then
                    For count As Integer = 0 To table.Rows.Count - 1
                        Dim row As DataRow = table.Rows(count)
                        ' Every column is compared as text, so the numbers must read "7" and "14"
                        ' for the first row and "19" and "19" for the second.
                        If CheckNull(row(0)) = "First floor" And CheckNull(row(1)) = "Management expert" And CheckNull(row(2)) = "7" And CheckNull(row(3)) = "14" Then
                            blFirstFloor = True
                        ElseIf CheckNull(row(0)) = "Second floor" And CheckNull(row(1)) = "Professional trainer" And CheckNull(row(2)) = "19" And CheckNull(row(3)) = "19" Then
                            blSecondfloor = True
                        End If
                    Next
                End If
            End If

            If blFirstFloor = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1230))
            Else
                ReportQuestion(1230)
            End If
            If blSecondfloor = True Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1231))
            Else
                ReportQuestion(1231)
            End If
        Catch ex As Exception
            ReportQuestion(1230)
            ReportQuestion(1231)
        End Try
    End Sub


    ''' <summary>
    ''' Grades 1232 by comparing a local table "New Participants" with [Students]. When Students has
    ''' rows and the column counts match, the first column must agree row by row. When Students is
    ''' empty, only the first column names must match. Any other case reports 1232.
    ''' </summary>
    Private Sub Question4()
        Try
            For Each table As dao.TableDef In objAccessApplication.CurrentDb.TableDefs
                If table.Attributes = 0 AndAlso table.Name = "New Participants" Then
                    Dim tablee As DataTable = AccessExecuteSQLNewOffice(strDBPath, "select * from [New Participants]")
                    Dim tableee As DataTable = AccessExecuteSQLNewOffice(strDBPath, "select * from [Students]")

                    If tableee.Rows.Count > 0 And tableee.Columns.Count = tablee.Columns.Count Then
                        ' Only as many rows as Students holds are compared. For example, Students
                        ' with 3 rows checks rows 0 to 2 of New Participants and ignores any extra
                        ' rows, while fewer rows in New Participants throws and reports 1232.
                        For intCount As Integer = 0 To tableee.Rows.Count - 1
                            If tableee.Rows(intCount)(0) <> tablee.Rows(intCount)(0) Then
                                ReportQuestion(1232)
                                Exit Sub
                            End If
                        Next
                        objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1232))
                        Exit Sub
                    ElseIf tableee.Rows.Count <= 0 And tableee.Columns.Count = tablee.Columns.Count Then
                        If tableee.Columns(0).ColumnName = tablee.Columns(0).ColumnName Then
                            objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1232))
                        Else
                            ReportQuestion(1232)
                        End If
                        Exit Sub
                    End If

                End If
            Next
            ' Reached when the table is missing or the column counts differ.
            ReportQuestion(1232)
        Catch ex As Exception
            ReportQuestion(1232)
        End Try
    End Sub

    ''' <summary>
    ''' Sets bQuestion to True only when the form "Issued Certificates" is open and its RecordSource
    ''' is exactly "Certificates" or contains "FROM Certificates", as in "SELECT * FROM
    ''' Certificates". It is False otherwise, or if anything throws.
    ''' </summary>
    Private Sub Question5()
        Try
            For Each form In objAccessApplication.CurrentProject.AllForms
                If form.Name = "Issued Certificates" And form.IsLoaded Then
                    ' Access's Forms collection lists only open forms, which is why IsLoaded is
                    ' tested first.
                    If objAccessApplication.Forms.Item(form.Name).RecordSource = "Certificates" Or InStr(objAccessApplication.Forms.Item(form.Name).RecordSource, "FROM Certificates") > 0 Then
                        bQuestion = True
                        Return
                    End If

                End If
            Next
            bQuestion = False
        Catch ex As Exception
            bQuestion = False
        End Try
    End Sub


End Class

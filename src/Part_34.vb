Imports dao

Public Class Part_34
    Inherits PartsBase
    Public Sub New()

    End Sub


    Public Overrides Sub StartPart(ByVal intPartID As Integer)
        Dim tmpTable As DataTable = GlobalMethods.IntStartPartAccess(intPartID)
        Dim strRows() As DataRow = tmpTable.Select("tefl_texp_id_ExamsParts2013 = " & intPartID)
        ' Takes the first row for this part, so at least one row must match or the index throws.
        ' CheckOpen and every query rely on this path, so StartPart must run before CorrectPart.
        strDBPath = strRows(0)("tefl_filePath")
    End Sub

    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        Try
            MyBase.CorrectPart(intPartID)
            'Candidate part mark = 0
            objGlobalCandidate.Can_Part_Mark = 0

            'Check DB creation
            If CheckOpen() Then
                ' 371 is earned for opening the expected file, and the other questions run only
                ' after that.
                objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(371))
                Question1()
                Question2()
                Question3()
                Question4()
                Question5()
            End If

            'Candidate mark = candidate part mark / no of parts
            objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO
        Catch myex As Exception
            ' Only a lost connection to the Access application, recognised by this COM error
            ' code, is handled here. Any other error goes to the caller.
            If TypeOf myex Is System.Runtime.InteropServices.COMException AndAlso CType(myex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", GlobalDeclarations.intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
                ' 371 to 381 are all the sub-questions of this part.
                For i = 371 To 381
                    MyBase.ReportQuestion(i, False)
                Next
                ' The error is logged after the candidate has been warned and the part has been
                ' marked wrong.
                objUnhandledExceptionRegister.UnhandledExceptionWrite(myex)
            Else
                Throw myex
            End If
        End Try
    End Sub

#Region "Helper methods"
    ''' <summary>
    ''' Check if the user opened the correct DB or no
    ''' </summary>
    Private Function CheckOpen() As Boolean
        Try
            ' With no database open in the first workspace, every sub-question of this part is
            ' reported wrong.
            If objAccessApplication.DBEngine.Workspaces(0).Databases.Count > 0 Then
                ' Full paths are compared without regard to case.
                If objAccessApplication.CurrentDb.Name.ToLower = LCase(strDBPath) Then
                    Return True
                End If
                For i = 371 To 381
                    MyBase.ReportQuestion(i, False)
                Next
                Return False
            Else
                For i = 371 To 381
                    MyBase.ReportQuestion(i, False)
                Next
                Return False
            End If
        Catch myex As Exception
            If TypeOf myex Is System.Runtime.InteropServices.COMException AndAlso CType(myex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", GlobalDeclarations.intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)
                For i = 371 To 381
                    MyBase.ReportQuestion(i, False)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(myex)
                Return False
            Else
                Throw myex
            End If
        End Try
    End Function

#End Region

#Region "Question methods"

    ''' ----------------------------------------------------------------------------
    ''' 
    ''' Question1:
    ''' Data compared to the database. See the comments in the function to know in details
    ''' what is being asked
    ''' Total Parts
    ''' ----------------------------------------------------------------------------
    Private Sub Question1()
        Try
            ' A Nothing result for either table fails 372.
            Dim translations As DataTable = _
                AccessExecuteSQLNewOffice(strDBPath, "select * from [ترجمات حالية]")
            Dim englishTranslation As DataTable = _
                AccessExecuteSQLNewOffice(strDBPath, "select * from [ترجمة انجليزية]")
            'Comment 2: If the table exists
            If Not translations Is Nothing And Not englishTranslation Is Nothing Then

                'If the table has the same number of columns and records
                If translations.Columns.Count = englishTranslation.Columns.Count AndAlso _
                translations.Rows.Count = englishTranslation.Rows.Count Then

                    ' Columns are matched by position, and one name that differs fails 372.
                    For i = 0 To englishTranslation.Columns.Count - 1
                        'this condition made sure that columns are shared and have the same data. Since the data should not change,
                        'and only we needed to edit the table structure
                        If translations.Columns(i).ColumnName <> englishTranslation.Columns(i).ColumnName Then
                            MyBase.ReportQuestion(372, False)
                            Exit Try
                        End If
                    Next
                    objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(372))
                    ' Exit Try leaves the whole Try block, so the wrong-answer report below is
                    ' skipped once the mark has been added.
                    Exit Try
                End If
            End If

            ' Reached when a table is missing or the column or row counts differ.
            MyBase.ReportQuestion(372, False)
        Catch ex As Exception
            MyBase.ReportQuestion(372, False)
        End Try
    End Sub

    ''' ----------------------------------------------------------------------------
    ''' 
    ''' Question2:
    ''' Data not compared to the database.
    ''' Compares the table structure. See the comments in the function to know in details
    ''' what is being asked
    ''' Total Parts
    ''' ----------------------------------------------------------------------------
    Private Sub Question2()
        Try
            Dim strArrTableStructure(4) As String
            strArrTableStructure(0) = "رقم المستند;3;2"
            strArrTableStructure(1) = "المستند;10;44"
            strArrTableStructure(2) = "اسم المترجم;10;33"
            strArrTableStructure(3) = "لغتان;1;1"
            Dim bolTableExists As Boolean = False
            Dim bolIndexExists As Boolean = False
            'Comment 5: Reading the tables information using DAO
            For Each objTable As TableDef In objAccessApplication.CurrentDb.TableDefs
                ' Only tables with no attribute flags set are examined, which leaves out system
                ' and linked tables.
                If objTable.Attributes = 0 Then
                    If objTable.Name = "مستندات للترجمة" Then
                        bolTableExists = True
                        Dim strStructureArr() As String
                        For i As Integer = 0 To Math.Min(objTable.Fields.Count - 1, 3)
                            ' Field i is checked against spec entry i, so field order matters and
                            ' field i maps to sub-question 373 + i; for example, field 2 maps to
                            ' 375. Only the four fields asked for are graded.
                            strStructureArr = strArrTableStructure(i).Split(";")
                            Dim objField As Field = objTable.Fields.Item(i)
                            With objField
                                'Test the fields existence, name,type and size
                                If _
                                    .Name = strStructureArr(0) _
                                    And _
                                    .Type = strStructureArr(1) _
                                    And _
                                    .Size = strStructureArr(2) Then
                                    objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(373 + i))
                                Else
                                    MyBase.ReportQuestion(373 + i, False)
                                End If
                            End With
                        Next

                        'Report other questions
                        If objTable.Fields.Count - 1 <> 3 Then
                            ' Reports the sub-questions for fields the table lacks. With two
                            ' fields the loop runs from 2 to 3 and reports 375 and 376. With more
                            ' than four fields it does not run.
                            For i As Integer = objTable.Fields.Count To 3
                                MyBase.ReportQuestion(373 + i, False)
                            Next
                        End If

                        'Testing the primary key by using the index collection
                        For Each objIndex As Index In objTable.Indexes
                            ' Any index whose first field has this name earns 377. The index's
                            ' Primary property is not read.
                            If CType(objIndex.Fields(0), Field).Name = "رقم المستند" Then
                                bolIndexExists = True
                                objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(377))
                                Exit For
                            End If
                        Next
                        If Not bolIndexExists Then
                            MyBase.ReportQuestion(377, False)
                        End If

                        ' Stops the scan once the expected table has been graded.
                        Exit For
                    End If
                End If
            Next

            'If the table doesn't exist, the fields don't exist
            If Not bolTableExists Then
                For i = 373 To 377
                    MyBase.ReportQuestion(i, False)
                Next
            End If

        Catch ex As Exception
            For i = 373 To 377
                MyBase.ReportQuestion(i, False)
            Next
        End Try
    End Sub

    ''' ----------------------------------------------------------------------------
    ''' 
    ''' Question3:
    ''' data compared to the database. See the comments in the function to know in details
    ''' what is being asked
    ''' Total Parts
    ''' ----------------------------------------------------------------------------
    Private Sub Question3()
        Try
            Dim translations As DataTable = _
                AccessExecuteSQLNewOffice(strDBPath, "select * from [أعمال للترجمة]")
            Dim works As DataTable = _
                AccessExecuteSQLNewOffice(strDBPath, "select * from [الأعمال]")
            'Comment 4: Is both table exists?
            If Not translations Is Nothing And Not works Is Nothing Then
                'Has the same number of columns and zero rows 
                If translations.Columns.Count = works.Columns.Count AndAlso works.Rows.Count = 0 Then
                    ' Names must match at every position, and one difference fails 378. The target
                    ' table must also have no rows and as many columns as the source.
                    For i = 0 To works.Columns.Count - 1
                        'Comment 5: if the name of the column is not the same and same position then something was wrongly changed
                        'in the table structure
                        If translations.Columns(i).ColumnName <> works.Columns(i).ColumnName Then
                            MyBase.ReportQuestion(378, False)
                            Exit Try
                        End If
                    Next
                    ' Reached only when every column name matched.
                    objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(378))
                    Exit Try
                End If
            End If
            MyBase.ReportQuestion(378, False)
        Catch ex As Exception
            MyBase.ReportQuestion(378, False)
        End Try
    End Sub


    ''' ----------------------------------------------------------------------------
    ''' 
    ''' Question4:
    ''' Data compared to the database. See the comments in the function to know in details
    ''' what is being asked
    ''' Total Parts
    ''' ----------------------------------------------------------------------------
    Private Sub Question4()
        Try
            Dim bolRec6Exist As Boolean = False
            Dim bolRec7Exist As Boolean = False
            Dim objDataRow As DataRow
            Dim translationProjects As DataTable = _
            AccessExecuteSQLNewOffice(strDBPath, "select * from [مشاريع الترجمة]")
            'Comment 4: if the project works has the same number of columns
            If Not translationProjects Is Nothing Then
                ' Exactly four columns are needed, since rows are read by position 0 to 3.
                If translationProjects.Columns.Count = 4 Then

                    'Looking to all records
                    For i As Integer = 0 To translationProjects.Rows.Count - 1
                        'Finding the row
                        objDataRow = translationProjects.Rows(i)
                        'Comement 5: if the id of the work b is 12, and the project number is 552, by the accountant Mohamed, and the name of the project
                        'is "ترجمات فورية", then question 6 is correct, if any data is changed, then it is wrong
                        If CheckNull(objDataRow(0)) = 12 And _
                            CheckNull(objDataRow(1)) = 552 And _
                             CheckNull(objDataRow(2)) = "محمد" And _
                            CheckNull(objDataRow(3)) = "ترجمات فورية" Then
                            ' A record may appear more than once. The flags only note that a match
                            ' was seen, and other rows are ignored.
                            bolRec6Exist = True
                            'Comement 6: if the id of the work b is 13, and the project number is 553, by the accountant said, and the name of the project
                            'is "ترجمة مستندات", then question 7 is correct, if any data is changed then it is wrong
                        ElseIf CheckNull(objDataRow(0)) = 13 And _
                            CheckNull(objDataRow(1)) = 553 And _
                             CheckNull(objDataRow(2)) = "سعيد" And _
                            CheckNull(objDataRow(3)) = "ترجمة مستندات" Then
                            bolRec7Exist = True
                        End If
                    Next
                End If
            End If

            'Report Questions
            If bolRec6Exist Then
                ' 379 and 380 are graded independently, so one record can earn its mark without
                ' the other.
                objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(379))
            Else
                MyBase.ReportQuestion(379, False)
            End If
            If bolRec7Exist Then
                objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(380))
            Else
                MyBase.ReportQuestion(380, False)
            End If

        Catch ex As Exception
            MyBase.ReportQuestion(379, False)
            MyBase.ReportQuestion(380, False)
        End Try
    End Sub


    ''' ----------------------------------------------------------------------------
    ''' 
    ''' Question5:
    ''' Data compared to the database. See the comments in the function to know in details
    ''' what is being asked
    ''' Total Parts
    ''' ----------------------------------------------------------------------------
    Private Sub Question5()
        Try
            Dim objTb As DataTable = AccessExecuteSQLNewOffice(strDBPath, "select * from [ترجمة قديمة]")

            'comment 4: If the table is empty, then question5 is correct
            If objTb IsNot Nothing Then
                ' Only an existing table with zero rows earns 381. A Nothing result fails it.
                If objTb.Rows.Count = 0 Then
                    objGlobalCandidate.Can_Part_Mark += CInt(MyBase.GetSubQuestionMark(381))
                Else
                    MyBase.ReportQuestion(381, False)
                End If
            Else
                MyBase.ReportQuestion(381, False)
            End If

        Catch ex As Exception
            MyBase.ReportQuestion(381, False)
        End Try
    End Sub

#End Region

End Class

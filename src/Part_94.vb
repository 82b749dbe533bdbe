''' <summary>
''' Grades one Access exam part by inspecting the candidate's database file. StartPart looks up the
''' file path for the part, stores it in strDBPath and opens the file in the shared Access
''' application. CorrectPart depends on that order, because CheckOpen compares the open database's
''' name with strDBPath. CorrectPart resets the part mark, then runs five question checks. Each
''' check either adds sub-question marks to objGlobalCandidate.Can_Part_Mark or reports sub-question
''' IDs as not earned, and together they cover IDs 1173 to 1183. Table structure is read through DAO
''' TableDefs, while row contents come from AccessExecuteSQLNewOffice queries on the same path.
''' </summary>
Public Class Part_94
    Inherits PartsBase

#Region "Methods"

    ''' <summary>
    ''' Start the Part
    ''' </summary>
    ''' <param name="intPartID">
    ''' Part ID
    ''' </param>
    Public Overrides Sub StartPart(ByVal intPartID As Integer)
        Dim dtTableData As DataTable
        Dim drRows() As DataRow

        dtTableData = IntStartPartAccess(intPartID)
        ' The first matching row gives the path. If no row matches, drRows(0) throws before
        ' anything is stored or opened.
        drRows = dtTableData.Select("tefl_texp_id_ExamsParts2013 = " & intPartID)

        ' Kept for CheckOpen's name comparison and for the SQL reads in Question3 to Question5.
        strDBPath = drRows(0)("tefl_filePath")

        objAccessApplication.OpenCurrentDatabase(drRows(0)("tefl_filePath"), False, "")
    End Sub

    ''' <summary>
    ''' Start Correcting the Part
    ''' </summary>
    ''' <param name="intPartID">
    ''' Part ID
    ''' </param>
    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        Try
            MyBase.CorrectPart(intPartID)

            ' The part mark must start at zero because every question check only adds to it.
            objGlobalCandidate.Can_Part_Mark = 0

            ' The checks run only when the expected file is open. Otherwise CheckOpen has already
            ' reported all eleven IDs, and the part mark stays zero.
            If CheckOpen() Then
                Question1()
                Question2()
                Question3()
                Question4()
                Question5()
            End If

            'Candidate Total Mark
            objGlobalCandidate.Can_Mark = objGlobalCandidate.Can_Mark + objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO

        Catch ex As Exception
            ' The match is on the COM error code of a lost Access process. Any other exception
            ' is rethrown unchanged.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.Nothing).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)

                ' 1173 to 1183 is the full set of sub-question IDs used by Question1 to Question5,
                ' so all of them are marked as not earned.
                For intQuestionCount As Integer = 1173 To 1183
                    MyBase.ReportQuestion(intQuestionCount, False)
                Next

                'Write Exception In Log File 
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
            Else
                Throw ex
            End If
        End Try
    End Sub

    Private Function CheckOpen() As Boolean
        Try
            ' Workspace 0 with no open databases falls to the Else branch, which reports every ID
            ' and then returns the default False.
            If objAccessApplication.DBEngine.Workspaces(0).Databases.Count > 0 Then
                ' The comparison ignores case, so the same path with different letter case still
                ' counts as open.
                If objAccessApplication.CurrentDb.Name.ToLower = LCase(strDBPath) Then
                    Return True
                End If
                ' A different database is open, so none of this part's sub-questions can be
                ' checked.
                For intQuestionCount As Integer = 1173 To 1183
                    MyBase.ReportQuestion(intQuestionCount, False)
                Next
                Return False
            Else
                For intQuestionCount As Integer = 1173 To 1183
                    MyBase.ReportQuestion(intQuestionCount, False)
                Next
            End If
        Catch ex As Exception
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.Nothing).Replace("@@@", intPartNumber), MessageBoxButtons.OK, MessageBoxIcon.Warning, FormStartPosition.CenterScreen, False)

                For intQuestionCount As Integer = 1173 To 1183
                    MyBase.ReportQuestion(intQuestionCount, False)
                Next

                'Write Exception In Log File 
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)

                ' A lost Access process is reported and logged here, and the caller then skips the
                ' checks. Any other exception goes up to CorrectPart.
                Return False
            Else
                Throw ex
            End If
        End Try
    End Function

    ''' <summary>
    ''' Check Question 1
    ''' </summary>
    Private Sub Question1()
        Try
            Dim blnCheckFound As Boolean = False
            Dim blnCorrect As Boolean = False
            Dim tblsTables As dao.TableDef

            ' An Attributes value of 0 limits the search to plain user tables, leaving out DAO
            ' system and linked tables.
            For Each tblsTables In objAccessApplication.CurrentDb.TableDefs()
                If tblsTables.Attributes = 0 Then
                    If tblsTables.Name = "Academies" Then
                        blnCheckFound = True

                        ' And does not short-circuit, so every condition is evaluated. The table
                        ' must have exactly one field, and that field must match the name, size
                        ' and text type.
                        If tblsTables.Fields.Count = 1 And tblsTables.Fields(0).Name = "Academies Names" And tblsTables.Fields(0).Size = 45 And tblsTables.Fields(0).Type = dao.DataTypeEnum.dbText Then
                            blnCorrect = True
                        End If
                        ' Only the first table named this way is judged.
                        Exit For
                    End If
                End If
            Next

            ' 1173 rewards the correct structure, while 1174 below rewards only that the table
            ' exists.
            If blnCorrect Then
                objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(MyBase.GetSubQuestionMark(1173))
            Else
                MyBase.ReportQuestion(1173, False)
            End If

            If blnCheckFound Then
                objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(MyBase.GetSubQuestionMark(1174))
            Else
                MyBase.ReportQuestion(1174, False)
            End If
        Catch ex As Exception
            ' Any failure while reading the table definitions costs both sub-questions.
            MyBase.ReportQuestion(1173, False)
            MyBase.ReportQuestion(1174, False)
        End Try
    End Sub

    ''' <summary>
    ''' Check Question 2
    ''' </summary>
    Private Sub Question2()
        Try
            ' Each entry is "name;type;size" for the field at that position. Only indexes 0 to 3
            ' are read, so the fifth entry, Nothing, is never split.
            Dim strdefinition As String() = New String(4) {"Course Number;3;2", "Course Name;10;55", "Course Data;12;0", "Confirmed;1;1", Nothing}
            Dim blnCheckFound As Boolean = False
            Dim blnkeyFound As Boolean = False
            Dim splDefine() As String
            Dim tblsTables As dao.TableDef
            Dim fldFiels As dao.Field
            Dim idxIndex As dao.Index
            Dim blnFind As Boolean

            For Each tblsTables In objAccessApplication.CurrentDb.TableDefs()
                If tblsTables.Attributes = 0 Then
                    If tblsTables.Name = "Semester Courses" Then
                        blnCheckFound = True

                        ' Fields are judged by position, up to four. A table with 6 fields checks
                        ' indexes 0 to 3, and one with 2 fields checks only 0 and 1.
                        For intCount As Integer = 0 To Math.Min(tblsTables.Fields.Count() - 1, 3)
                            splDefine = strdefinition(intCount).Split(";"c)

                            fldFiels = tblsTables.Fields(intCount)
                            With fldFiels
                                ' Type and Size are compared with the split strings through
                                ' implicit conversion.
                                blnFind = .Name = splDefine(0) And .Type = splDefine(1) And .Size = splDefine(2)

                                If intCount = 0 Then
                                    ' The first field also counts only if some index begins with
                                    ' "Course Number". blnkeyFound is never reset, but this branch
                                    ' runs only once per table.
                                    For Each idxIndex In tblsTables.Indexes
                                        If CType(idxIndex.Fields(0), dao.Field).Name = "Course Number" Then
                                            blnkeyFound = True
                                            Exit For
                                        End If
                                    Next

                                    blnFind = blnFind And blnkeyFound
                                End If

                                If blnFind Then
                                    ' The sub-question ID is 1175 plus the field position, which
                                    ' gives 1175 to 1178.
                                    objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(MyBase.GetSubQuestionMark(1175 + intCount))
                                Else
                                    MyBase.ReportQuestion(1175 + intCount, False)
                                End If
                            End With

                        Next

                        ' Positions the table lacks are reported. With 2 fields, the loop runs 2
                        ' To 3 and reports 1177 and 1178. With more than 4 fields, the loop runs
                        ' from Count To 3 and does nothing.
                        If tblsTables.Fields.Count() - 1 <> 3 Then
                            For intCount As Integer = tblsTables.Fields.Count() To 3
                                MyBase.ReportQuestion(1175 + intCount, False)
                            Next

                        End If
                    End If
                End If
            Next
            ' If the table is missing, all four field sub-questions are reported.
            If blnCheckFound = False Then
                For intCount As Integer = 1175 To 1178
                    MyBase.ReportQuestion(intCount, False)
                Next
            End If
        Catch ex As Exception
            For intCount As Integer = 1175 To 1178
                MyBase.ReportQuestion(intCount, False)
            Next
        End Try
    End Sub

    ''' <summary>
    ''' Check Question 3
    ''' </summary>
    Private Sub Question3()
        Try
            Dim dtbOutPut As DataTable
            Dim drwOutPut As DataRow

            dtbOutPut = AccessExecuteSQLNewOffice(strDBPath, "select * from [Training Program]")

            If Not (dtbOutPut Is Nothing) Then
                ' The table must have exactly four columns and at least one row. Only the first
                ' row is compared.
                If dtbOutPut.Rows.Count > 0 And dtbOutPut.Columns.Count = 4 Then
                    drwOutPut = dtbOutPut.Rows(0)

                    If CheckNull(drwOutPut(0)) = 33 And CheckNull(drwOutPut(1)) = "Managerial Skills" And CheckNull(drwOutPut(2)) = "Second" And CheckNull(drwOutPut(3)) = "85" Then
                        objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(MyBase.GetSubQuestionMark(1179))
                        ' Exit Sub skips the report line below, which every non-matching path
                        ' reaches.
                        Exit Sub
                    End If
                End If
            End If

            MyBase.ReportQuestion(1179, False)
        Catch ex As Exception
            MyBase.ReportQuestion(1179, False)
        End Try
    End Sub

    ''' <summary>
    ''' Check Question 4
    ''' </summary>
    Private Sub Question4()
        Try
            ' blnFirst starts True and is cleared by any row that still has 6 with "CIMA", so 1180
            ' rewards the absence of that row.
            Dim blnFirst As Boolean = True
            Dim blnSecond As Boolean = False
            Dim blnCheckFound As Boolean = False
            Dim dtbOutPut As DataTable
            Dim drwOutPut As DataRow

            dtbOutPut = AccessExecuteSQLNewOffice(strDBPath, "select * from [Societies]")

            If Not (dtbOutPut Is Nothing) Then
                ' Any returned table counts as found, even an empty one. An empty table therefore
                ' earns 1180 but not 1181.
                blnCheckFound = True

                If dtbOutPut.Rows.Count > 0 And dtbOutPut.Columns.Count >= 2 Then
                    For Each drwOutPut In dtbOutPut.Rows()
                        If CheckNull(drwOutPut(0)) = 6 And CheckNull(drwOutPut(1)) = "CIMA" Then
                            blnFirst = False
                        End If

                        ' 1181 needs at least one row with 4 and "CIMA" in its first two columns.
                        If CheckNull(drwOutPut(0)) = 4 And CheckNull(drwOutPut(1)) = "CIMA" Then
                            blnSecond = True
                        End If
                    Next
                End If
            End If

            If blnFirst And blnCheckFound Then
                objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(MyBase.GetSubQuestionMark(1180))
            Else
                MyBase.ReportQuestion(1180, False)
            End If

            If blnSecond And blnCheckFound Then
                objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(MyBase.GetSubQuestionMark(1181))
            Else
                MyBase.ReportQuestion(1181, False)
            End If
        Catch ex As Exception
            MyBase.ReportQuestion(1180, False)
            MyBase.ReportQuestion(1181, False)
        End Try
    End Sub

    ''' <summary>
    ''' Check Question 5
    ''' </summary>
    Private Sub Question5()
        Try
            Dim blnFirst As Boolean = False
            Dim blnSecond As Boolean = False
            Dim blnCheckFound As Boolean = False
            Dim dtbOutPut As DataTable
            Dim drwOutPut As DataRow

            dtbOutPut = AccessExecuteSQLNewOffice(strDBPath, "select * from [options]")

            If Not (dtbOutPut Is Nothing) Then
                ' Only the first row of [options] is judged.
                If dtbOutPut.Rows.Count >= 1 Then
                    blnCheckFound = True

                    drwOutPut = dtbOutPut.Rows(0)

                    ' The value is converted implicitly to Boolean. A value that cannot convert
                    ' throws, and the Catch then reports both 1182 and 1183.
                    blnFirst = drwOutPut(0)
                    ' 1183 requires the second column of the first row to read exactly "Tables".
                    blnSecond = IIf(CheckNull(drwOutPut(1)) = "Tables", True, False)

                End If
            End If

            If blnFirst And blnCheckFound Then
                objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(MyBase.GetSubQuestionMark(1182))
            Else
                MyBase.ReportQuestion(1182, False)
            End If

            If blnSecond And blnCheckFound Then
                objGlobalCandidate.Can_Part_Mark = objGlobalCandidate.Can_Part_Mark + CInt(MyBase.GetSubQuestionMark(1183))
            Else
                MyBase.ReportQuestion(1183, False)
            End If
        Catch ex As Exception
            MyBase.ReportQuestion(1182, False)
            MyBase.ReportQuestion(1183, False)
        End Try
    End Sub

#End Region
End Class

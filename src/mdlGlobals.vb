Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports Ionic.Utils.Zip

Public Class UnhandledExceptionRegister
    Public Class cls_Exception
        Public Sub DoMyExceptionEvent(ByVal strMsg As String)
            MsgBox(strMsg)
        End Sub
    End Class
    Public Sub UnhandledExceptionWrite(ByVal ex As Exception)
        frmBugReport.txtDetails.Text = ex.Message & vbNewLine & vbNewLine & ex.StackTrace
        WriteError(ex.Message, ex.StackTrace)
        frmBugReport.Show()
    End Sub
    Private Sub WriteError(ByVal strMessage As String, ByVal strLocation As String)
        Try
            Dim dtbBugs As New DataTable
            Dim objDataSet As DataSet
            Dim drRow As DataRow
            Const appName As String = "TORVATEC"
            Dim strFileName As String = My.Application.Info.DirectoryPath & "\Bugs Report\" & GetDateString() & ".xml"
            If My.Computer.FileSystem.DirectoryExists(My.Application.Info.DirectoryPath & "\Bugs Report") = False Then
                My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & "\Bugs Report")
            End If
            With dtbBugs
                ' The name the rows are written under, so that ReadXml finds them again.
                .TableName = "Table1"
                .Columns.Add("bug_time", GetType(Date))
                .Columns.Add("bug_message", GetType(String))
                .Columns.Add("bug_location", GetType(String))
                .Columns.Add("bug_can_code", GetType(String))
            End With
            ' The day's existing file is loaded first so that the new bug is appended rather than
            ' replacing earlier entries.
            If FileExists(strFileName) Then
                dtbBugs.ReadXml(strFileName)
            End If
            drRow = dtbBugs.NewRow
            drRow("bug_time") = Now
            drRow("bug_message") = strMessage
            drRow("bug_location") = strLocation
            ' Errors raised before a candidate is loaded are logged under the placeholder "Empty".
            If objGlobalCandidate Is Nothing Then
                drRow("bug_can_code") = "Empty"
            Else
                drRow("bug_can_code") = objGlobalCandidate.CAN_Code
            End If
            dtbBugs.Rows.Add(drRow)
            objDataSet = New DataSet(appName)
            objDataSet.Tables.Add(dtbBugs)
            ' The stylesheet instruction is inserted before the root element, whose name is
            ' appName. This lets a browser render the log with the style file.
            My.Computer.FileSystem.WriteAllText(strFileName, objDataSet.GetXml.Replace("<" & appName & ">", "<?xml-stylesheet type=""text/xsl"" href=""style.xsl""?><" & appName & ">"), False)
            WriteStyle()
        Catch ex As Exception
            ' A failure while logging is only shown in a message box and is not rethrown.
            MsgBox(ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub
    Private Function GetDateString() As String
        ' Day and month are not zero-padded, so the file names vary in width.
        Return Now.Day & "-" & Now.Month & "-" & Now.Year

    End Function
    Private Sub WriteStyle()
        Dim strPath As String = My.Application.Info.DirectoryPath & "\Bugs Report\Style.xsl"
        ' The stylesheet is written only when it is missing, and it is then marked hidden.
        If Not My.Computer.FileSystem.FileExists(strPath) Then
            My.Computer.FileSystem.WriteAllText(strPath, My.Resources.style, False)

            Dim info As New IO.FileInfo(strPath)
            info.Attributes = IO.FileAttributes.Archive Or IO.FileAttributes.Hidden

        End If
    End Sub
End Class
Public Class Part_101
    Inherits PartsBase
    Public Overrides Sub CorrectPart(ByVal intPartID As Integer)
        Try
            MyBase.CorrectPart(intPartID)
            ' The part mark is reset so that grading the same part again does not add to an
            ' earlier result.
            objGlobalCandidate.Can_Part_Mark = 0
            If CheckOpen() Then
                ' Sub-question 1262 is awarded only because the expected database is open in
                ' Access.
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1262))
                Question1()
                Question2()
                Question3()
                Question4()
                Question5()
            End If
            ' This adds the part's share of the total mark. For example, a part mark of 40 with 4
            ' exam parts adds 10. The RPC branch below exits first, so it skips this step.
            objGlobalCandidate.Can_Mark += objGlobalCandidate.Can_Part_Mark / objGlobalExam.EXAM_PARTS_NO
        Catch ex As Exception
            ' This COM error code means the Access process can no longer be reached. Every
            ' sub-question from 1262 to 1272 is reported as failed, and the error is logged. All
            ' other exceptions propagate.
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", CStr(intPartNumber)), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                For intQuestion As Integer = 1262 To 1272
                    ReportQuestion(intQuestion)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Exit Sub
            Else
                Throw ex
            End If
        End Try
    End Sub
    Public Overrides Sub StartPart(ByVal intPartID As Integer)
        Dim dtbRequiredFiles As DataTable = GlobalMethods.IntStartPartAccess(intPartID)
        ' This assumes at least one required-file row matches the part ID, and it uses only the
        ' first one.
        Dim drFile() As DataRow = dtbRequiredFiles.Select("tefl_texp_id_ExamsParts2013 = " & intPartID)
        strDBPath = drFile(0)("tefl_filePath")
    End Sub
    Private Function CheckOpen() As Boolean
        Try
            ' When Access has no database open, or another file, every sub-question of this part
            ' is reported as failed.
            If objAccessApplication.DBEngine.Workspaces(0).Databases.Count > 0 Then
                ' The path comparison ignores case.
                If objAccessApplication.CurrentDb.Name.ToLower = LCase(strDBPath) Then
                    Return True
                End If
                For intQuestion As Integer = 1262 To 1272
                    ReportQuestion(intQuestion)
                Next
                Return False
            Else
                For intQuestion As Integer = 1262 To 1272
                    ReportQuestion(intQuestion)
                Next
                Return False
            End If
        Catch ex As Exception
            If TypeOf ex Is System.Runtime.InteropServices.COMException AndAlso CType(ex, System.Runtime.InteropServices.COMException).ErrorCode = &H800706BA Then
                EVVENIXMessage.Show(objGlobalKeys.GetKey(81, EVVENIXLanguage.[Nothing]).Replace("@@@", CStr(intPartNumber)), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, FormStartPosition.CenterScreen, False)
                For intQuestion As Integer = 1262 To 1272
                    ReportQuestion(intQuestion)
                Next
                objUnhandledExceptionRegister.UnhandledExceptionWrite(ex)
                Return False
            Else
                Throw ex
            End If
        End Try
    End Function
    Private Sub Question1()
        Try
            Dim dtbTable1 As DataTable = AccessExecuteSQLNewOffice(strDBPath, "select * from [In Progress Translations]")
            Dim dtbTable2 As DataTable = AccessExecuteSQLNewOffice(strDBPath, "select * from [English Translation]")
            If Not dtbTable1 Is Nothing And Not dtbTable2 Is Nothing Then
                ' The tables must have equal column counts and equal row counts.
                If dtbTable1.Columns.Count = dtbTable2.Columns.Count AndAlso dtbTable1.Rows.Count = dtbTable2.Rows.Count Then
                    For index As Integer = 0 To dtbTable2.Columns.Count - 1
                        ' One column name that differs at the same position fails the mark.
                        If dtbTable1.Columns(index).ColumnName <> dtbTable2.Columns(index).ColumnName Then
                            ReportQuestion(1263)
                            Exit Sub
                        End If
                    Next
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1263))
                    Exit Sub
                End If
            End If
            ReportQuestion(1263)
        Catch ex As Exception
            ReportQuestion(1263)
        End Try
    End Sub
    Private Sub Question2()
        Try
            Dim astrColumns(4) As String
            astrColumns(0) = "Document Number;3;2"
            astrColumns(1) = "Document;10;44"
            astrColumns(2) = "Translator Name;10;33"
            astrColumns(3) = "Two Languages;1;1"
            Dim bolTrue As Boolean = False
            Dim HasDocNumAsPrimi As Boolean = False
            For Each dtb As dao.TableDef In objAccessApplication.CurrentDb.TableDefs
                ' Only tables with no attribute flags set are examined, which excludes system and
                ' linked tables.
                If dtb.Attributes = 0 Then
                    If dtb.Name = "Document For Translation" Then
                        bolTrue = True
                        Dim astrColumn() As String
                        Dim fld As dao.Field
                        Dim boolField As Boolean
                        For intNumOfField As Integer = 0 To Math.Min(dtb.Fields.Count - 1, 3)
                            ' Each spec is "name;type;size" and is compared by position with the
                            ' field at the same index.
                            astrColumn = astrColumns(intNumOfField).Split(";")
                            fld = dtb.Fields.Item(intNumOfField)
                            With fld
                                ' The DAO Type and Size values are compared with the spec strings
                                ' through implicit conversion.
                                boolField = .Name = astrColumn(0) And .Type = astrColumn(1) And .Size = astrColumn(2)
                            End With
                            If boolField Then
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1264 + intNumOfField))
                            Else
                                ReportQuestion(1264 + intNumOfField)
                            End If
                        Next
                        ' When the table has fewer than four fields, the missing positions are
                        ' reported as failed. For example, with 2 fields, 1266 and 1267 are
                        ' reported.
                        If dtb.Fields.Count - 1 <> 3 Then
                            For intii As Integer = dtb.Fields.Count To 3
                                ReportQuestion(1264 + intii)
                            Next
                        End If
                        For Each indx As dao.Index In dtb.Indexes
                            ' Any index whose first field is Document Number earns the mark, not
                            ' only the primary key.
                            If CType(indx.Fields(0), dao.Field).Name = "Document Number" Then
                                HasDocNumAsPrimi = True
                                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1268))
                                Exit For
                            End If
                        Next
                        If HasDocNumAsPrimi Then

                        Else
                            ReportQuestion(1268)
                        End If

                        Exit For
                    End If
                End If
            Next
            ' If the table is never found, all five sub-questions from 1264 to 1268 are reported.
            If bolTrue Then

            Else
                For intList As Integer = 1264 To 1268
                    ReportQuestion(intList)
                Next
            End If
        Catch ex As Exception
            For intList As Integer = 1264 To 1268
                ReportQuestion(intList)
            Next
        End Try
    End Sub
    Private Sub Question3()
        Try
            Dim dtbTable1 As DataTable = AccessExecuteSQLNewOffice(strDBPath, "select * from [Translation Work]")
            Dim dtbTable2 As DataTable = AccessExecuteSQLNewOffice(strDBPath, "select * from [Work]")
            If Not dtbTable1 Is Nothing And Not dtbTable2 Is Nothing Then
                ' The Work table must contain exactly 9 rows, and every column name must match by
                ' position.
                If dtbTable1.Columns.Count = dtbTable2.Columns.Count AndAlso dtbTable2.Rows.Count = 9 Then
                    For intIndex As Integer = 0 To dtbTable2.Columns.Count - 1
                        If dtbTable1.Columns(intIndex).ColumnName <> dtbTable2.Columns(intIndex).ColumnName Then
                            ReportQuestion(1269)
                            Exit Sub
                        End If
                    Next
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1269))
                    Exit Sub
                End If
            End If
            ReportQuestion(1269)
        Catch ex As Exception
            ReportQuestion(1269)
        End Try
    End Sub
    Private Sub Question4()
        Try
            Dim dbFirst As Boolean = False
            Dim sqlSecond As Boolean = False
            Dim dtbTable As DataTable = AccessExecuteSQLNewOffice(strDBPath, "select * from [Translation Projects]")
            If Not dtbTable Is Nothing Then
                If dtbTable.Columns.Count = 4 Then
                    For inditer As Integer = 0 To dtbTable.Rows.Count - 1
                        Dim drRow As DataRow = dtbTable.Rows(inditer)
                        ' Any row in the table can satisfy each check. Each expected row scores
                        ' its own sub-question independently.
                        If CheckNull(drRow(0)) = 12 And CheckNull(drRow(1)) = 552 And CheckNull(drRow(2)) = "Mohammad" And CheckNull(drRow(3)) = "Simultaneous translation" Then
                            dbFirst = True
                        ElseIf CheckNull(drRow(0)) = 13 And CheckNull(drRow(1)) = 553 And CheckNull(drRow(2)) = "Saed" And CheckNull(drRow(3)) = "Written translation" Then
                            sqlSecond = True
                        End If
                    Next
                End If
            End If
            If dbFirst Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1270))
            Else
                ReportQuestion(1270)
            End If
            If sqlSecond Then
                objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1271))
            Else
                ReportQuestion(1271)
            End If
        Catch ex As Exception
            ReportQuestion(1270)
            ReportQuestion(1271)
        End Try
    End Sub
    Private Sub Question5()
        Try
            Dim dtbTable As DataTable = AccessExecuteSQLNewOffice(strDBPath, "select * from [Old Translations]")
            If dtbTable IsNot Nothing Then
                ' The mark requires the table to exist and be empty. A failed query or any
                ' remaining row is reported as failed.
                If dtbTable.Rows.Count = 0 Then
                    objGlobalCandidate.Can_Part_Mark += CInt(GetSubQuestionMark(1272))
                Else
                    ReportQuestion(1272)
                End If
            Else
                ReportQuestion(1272)
            End If
        Catch ex As Exception
            ReportQuestion(1272)
        End Try
    End Sub
End Class

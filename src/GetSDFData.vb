Imports FenlaNia.TORVATEC.DataAccessLayer
''' <summary>
''' The exam database: exams (texi_), their parts (texp_), part files (tefl_), questions (texq_),
''' sub-questions (tesq_), the candidate's part history (texh_), candidates and centres. It is the
''' SQLite file EVVENIXExams.db beside the program, made from EVVENIXExams.sql on first use.
''' </summary>
Public Class GetSDFData
    Private Shared ReadOnly strDatabasePath As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "EVVENIXExams.db")

    Private ReadOnly Property Connection() As String
        Get
            If Not IO.File.Exists(strDatabasePath) Then
                ' An empty file is an empty SQLite database; the script makes its tables and rows.
                ' It is made under another name and renamed when complete.
                Dim strNewPath As String = strDatabasePath & ".new"
                IO.File.Create(strNewPath).Close()
                If DBClass.ExecuteNoneQuery(IO.File.ReadAllText(IO.Path.Combine(My.Application.Info.DirectoryPath, "EVVENIXExams.sql")), strProvider & strNewPath) Then
                    IO.File.Move(strNewPath, strDatabasePath)
                End If
            End If
            Return strProvider & strDatabasePath
        End Get
    End Property

    Public Function GetEVVENIXExams() As DataTable
        Return DBClass.ExecuteSelect("SELECT * FROM examsInfo ORDER BY texi_id", Connection)
    End Function

    ''' <summary>
    ''' The first intPartsNo parts of the exam in the language (Language: 1 Arabic, 2 English) that
    ''' run on Windows 7; GetEVVENIXITWin8_1ExamParts does the same for Windows 8.1.
    ''' </summary>
    Public Function GetEVVENIXITWin7ExamParts(ByVal intPartsNo As Integer, ByVal intExamID As Integer, ByVal intLanguageID As Integer) As DataTable
        Return GetExamParts(intPartsNo, intExamID, intLanguageID, 7)
    End Function

    Public Function GetEVVENIXITWin8_1ExamParts(ByVal intPartsNo As Integer, ByVal intExamID As Integer, ByVal intLanguageID As Integer) As DataTable
        Return GetExamParts(intPartsNo, intExamID, intLanguageID, 8)
    End Function

    Private Function GetExamParts(ByVal intPartsNo As Integer, ByVal intExamID As Integer, ByVal intLanguageID As Integer, ByVal intWindows As Integer) As DataTable
        Return DBClass.ExecuteSelect("SELECT * FROM ExamsParts2013 WHERE texp_texi_id_examsInfo = ? AND texp_lan_id = ? AND texp_windows IN (0, ?) ORDER BY texp_id LIMIT ?", Connection, intExamID, intLanguageID, intWindows, intPartsNo)
    End Function

    ''' <summary>
    ''' The parts of the exam in the language; the IE exam's parts are stored under ic3_ie, where the
    ''' exam list loads them.
    ''' </summary>
    Public Function GetPartsByExamIDAndLanguageID(ByVal intExamID As Integer, ByVal intLanguageID As Integer) As DataTable
        If intExamID = Exam.ie Then intExamID = Exam.ic3_ie
        Return DBClass.ExecuteSelect("SELECT * FROM ExamsParts2013 WHERE texp_texi_id_examsInfo = ? AND texp_lan_id = ? ORDER BY texp_id", Connection, intExamID, intLanguageID)
    End Function

    Public Function GetPartFilesByPartID(ByVal intPartID As Integer) As DataTable
        Return DBClass.ExecuteSelect("SELECT * FROM ExamsFiles2013 WHERE tefl_texp_id_ExamsParts2013 = ? ORDER BY tefl_id", Connection, intPartID)
    End Function

    Public Function GetExamQuestionsByPartID(ByVal intPartID As Integer) As DataTable
        Return DBClass.ExecuteSelect("SELECT * FROM ExamsQuestions2013 WHERE texq_texp_id_ExamsParts2013 = ? ORDER BY texq_id", Connection, intPartID)
    End Function

    Public Function GetExamSubQuestions() As DataTable
        Return DBClass.ExecuteSelect("SELECT * FROM ExamsSubQuestions2013 ORDER BY tesq_id", Connection)
    End Function

    Public Function GetExamSubQuestionsByQuestionID(ByVal intQuestionID As Integer) As DataTable
        Return DBClass.ExecuteSelect("SELECT * FROM ExamsSubQuestions2013 WHERE tesq_texq_id_ExamsQuestions2013 = ? ORDER BY tesq_id", Connection, intQuestionID)
    End Function

    Public Sub InsertExamHistory(ByVal intCandidateID As Integer, ByVal strStartTime As String, ByVal dblMark As Double, ByVal intDuration As Integer, ByVal intExamID As Integer, ByVal intPartID As Integer, ByVal bolFinished As Boolean)
        DBClass.ExecuteNoneQuery("INSERT INTO ExamsHistory (texh_can_id, texh_startTime, texh_mark, texh_duration, texh_texi_id, texh_part_id, texh_finished) VALUES (?, ?, ?, ?, ?, ?, ?)", Connection, intCandidateID, strStartTime, dblMark, intDuration, intExamID, intPartID, If(bolFinished, 1, 0))
    End Sub

    ''' <summary>
    ''' The candidate's parts of the exam that are not finished, each once (every start of the exam
    ''' writes them again), in the order they were first written.
    ''' </summary>
    Public Function GetDataUnfinished(ByVal intCandidateID As Integer, ByVal intExamID As Integer) As DataTable
        Return DBClass.ExecuteSelect("SELECT * FROM ExamsHistory WHERE texh_id IN (SELECT MIN(texh_id) FROM ExamsHistory WHERE texh_can_id = ? AND texh_texi_id = ? AND texh_finished = 0 GROUP BY texh_part_id) ORDER BY texh_id", Connection, intCandidateID, intExamID)
    End Function

    Public Sub ClearHistory(ByVal intCandidateID As Integer, ByVal intExamID As Integer)
        DBClass.ExecuteNoneQuery("DELETE FROM ExamsHistory WHERE texh_can_id = ? AND texh_texi_id = ?", Connection, intCandidateID, intExamID)
    End Sub

    Public Function GetCandidateByCode(ByVal strCode As String) As DataTable
        Return DBClass.ExecuteSelect("SELECT * FROM Candidates WHERE can_code = ?", Connection, strCode)
    End Function

    Public Function GetCenterByID(ByVal intCenterID As Integer) As DataTable
        Return DBClass.ExecuteSelect("SELECT * FROM Centers WHERE tcnt_id = ?", Connection, intCenterID)
    End Function
End Class

''' <summary>
''' The candidate sitting the exam, as frmLogin reads it from the exam database. The parts add
''' their marks to Can_Part_Mark and Can_Mark while they are graded.
''' </summary>
Public Class Candidate
    Public CAN_ID As Integer
    Public CAN_Code As String = ""
    Public CAN_Name As String = ""
    Public CAN_Language As Language = Language.English
    Public Can_Mark As Double = 0
    Public Can_Part_Mark As Integer = 0
End Class

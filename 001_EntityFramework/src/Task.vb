''' <summary>
''' Holds one task record as auto-properties with no logic or validation, plus a nested enum that
''' names two task kinds. No property is typed as that enum, so code that relates Task_Type to
''' TaskTypes must convert between Integer and the enum values.
''' </summary>
Public Class Task
    ''' <summary>
    ''' Only these two values have names. Any other integer can still be converted to TaskTypes
    ''' without error, so a converted value is not guaranteed to be one of them.
    ''' </summary>
    Public Enum TaskTypes
        NonLeafNode = 31
        LeafNode = 4
    End Enum

    Public Property actual_cost As Double

    Public Property ActualDaysWorked As Double
    Public Property actualearliest As Long
    Public Property actualstart_date As Date
    Public Property Built_Up As Double
    Public Property category_code As Long
    Public Property Childpresent As Long
    Public Property Completion_date As Date
    Public Property DaysReqd As Double
    Public Property DayStarted As Long
    Public Property DaysWorked As Double

    Public Property EarliestStartday As Long
    Public Property effdaysworked As Double
    Public Property estimated_cost As Double
    Public Property finish_date As Date
    Public Property inspection_incharge As String
    Public Property is_Completed As Integer
    Public Property is_started As String
    Public Property Level As Long
    Public Property LibTaskNo As Long
    Public Property minimum_qty As Double
    Public Property Parent As Long
    Public Property Projno As Long
    Public Property Start_Date As Date
    Public Property StartDay As Long
    Public Property Status As Integer
    ''' <summary>
    ''' This is a plain Integer, so comparing it with TaskTypes.LeafNode compares against the number
    ''' 4.
    ''' </summary>
    Public Property Task_Type As Integer
    Public Property tasknm As String
    Public Property TaskNo As Long
    Public Property time_for_unit_vol As Double
    Public Property Tree_Id As String
    Public Property unit_code As Long
    Public Property unit_codelab As Long
    Public Property unit_name As String
    Public Property unit_namelab As String
    Public Property VolCode As String
    Public Property volcomplete As Double
    Public Property VolOfWork As Double
    Public Property VolOfWorkLab As Double
    Public Property workseqno As Long
End Class

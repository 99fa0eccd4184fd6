Namespace Common
''' <summary>
''' Genre d'un message du journal.
''' </summary>
Public Enum LogMode
   PriorityLogMessage
   InfoLogMessage
   MessageParamLogMessage
End Enum
End Namespace

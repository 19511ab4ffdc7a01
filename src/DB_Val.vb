''' <summary>
''' Explicit values keep each member's number fixed if members are reordered.
''' </summary>
Public Enum DBase
   [Excel] = 0
   [Access] = 1
End Enum

Public Enum EF120
   Frm120 = 0
   Frm121 = 1
   Frm122 = 2
End Enum

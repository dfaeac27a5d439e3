' Defines node expand/collapse states and sort orders by text or ID, with explicit integer values.
Option Explicit On 

Public Enum NodeState
    Expanded = 0
    Collapsed = 1
End Enum

Public Enum SortType
    TextAscending = 0
    TextDescending = 1
    IDAscending = 2
    IDDescending = 3
    NoSort = 4
End Enum

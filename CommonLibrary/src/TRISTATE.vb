''' <summary>
''' The three answers the picture feedback gives: go on (TrUnDecided), done (TrFalse) or cancel (TrTrue).
''' </summary>
Public Enum TRISTATE
    TrUnDecided = -1
    TrFalse = 0
    TrTrue = 1
End Enum

' The layout kinds of a module screen, given to TFrmEdit.FormKind: M20 is the master/detail
' screen built on ufrmMore with a line grid and its entry panel (the value the adjustment screen
' ufrmYssystz sets as 3); kinds above 1 offer importing lines from another module.
Public Enum TemplateKind As Short
    M20 = 3
End Enum

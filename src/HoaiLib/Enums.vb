''' <summary>
''' The HOAI editions, in the codes the options dialog and the edition menu use.
''' </summary>
Public Enum enumAusgabe
    HOAI1971 = 0
    HOAI1977 = 1
    HOAI1985 = 2
    HOAI1988 = 3
    HOAI1991 = 4
    HOAI1996 = 5
    HOAI2002 = 6
    HOAI2009 = 7
End Enum

''' <summary>
''' How a table is continued above its last row; 0 means none.
''' </summary>
Public Enum enumFortschreibung
    LinEx = 1
    RifT = 2
    AHOi = 3
    AHOh = 4
    HIVKom = 5
End Enum

''' <summary>
''' The masters that the master search dialog opens (numbered as fnc検索ByMasterGet numbers them).
''' </summary>
Public Enum Ms
    TantoName = 1
    Tenpo = 3
    Bumon = 5
    Brand = 8
    SiireJigyobu = 9
End Enum

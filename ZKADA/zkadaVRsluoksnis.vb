''' <summary>
''' Drawing settings rows (nustatymai ID) that Braizymo_Nust_pagalDB takes, by what is drawn with
''' them.
''' </summary>
Public Enum zkadaVRsluoksnis As Integer
    RIBOZENKLIAI = 6
    MATAVIMAI = 7
    KITO_MATAVIMAI = 11
    KITU_LINIJU_MATAVIMAI = 13
    SKLYPU_DUOMENYS = 17
End Enum

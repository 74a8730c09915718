''' <summary>
''' The keys of the input store and of the input file, which holds each key by its name.
''' </summary>
Public Enum enumInPar
    eTvarsnitt_rad_Lengd
    eTvarsnitt_rad_bx
    eTvarsnitt_rad_by
    eGrund_platta_h
    eGrund_platta_lx
    eGrund_platta_ly
    eGrund_platta_lxlykvot
    eGrund_platta_mark_Ymark
    eGrund_platta_mark_fd
    eGrund_platta_mark_h
    eGrund_platta_LangStrackt
    eGrund_platta_Analys
    eGrund_platta_Skiva
    eLast_Kraft_rad_Spyd
    eLast_Kraft_rad_Smyd
    eLast_Kraft_rad_Spzd
    eLast_Kraft_rad_Stadie
    eLast_Kraft_Antal
    eMaterial_Betong_Klass
    eMaterial_Armering_Ok_diam
    eMaterial_Armering_Ok_Typ
    eMaterial_Armering_Uk_diam
    eMaterial_Armering_Uk_Typ
    eMaterial_Armering_Byg_diam
    eMaterial_Armering_Byg_Typ
    eMaterial_Tackskikt_Ok
    eMaterial_Tackskikt_Uk
    eMaterial_Dmax
    eParameter_kt
    eParameter_ZetaUk
    eParameter_FIeff
    eParameter_wkmaxOk
    eParameter_wkmaxUk
    eMiljo_rad_Exponeringsklass
End Enum

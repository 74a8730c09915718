Public Enum enumDialogStatus
    eBreak
    eNext
    ePrevious
End Enum

Public Enum enumKant
    eOk
    eUk
End Enum

Public Enum enumSectionSide
    eTop
    eBottom
End Enum

Public Enum enumSectionTensionSide
    eBottom
End Enum

''' <summary>
''' The section-type numbers that basBBKTVR.GENTVR and UTTVR take; 7 is a slab strip.
''' </summary>
Public Enum enumTvarSnittsTyper
    ePlatta = 7
End Enum

Public Enum enumGraphics
    ePaintMain
    ePrinter
End Enum

Public Enum enumFarg
    eSvart
    eGrey
End Enum

Public Enum enumLinjeTjocklek
    eTunn
    egrov
End Enum

Public Enum enumControlTyp
    eEdittal
    eEditCombo
End Enum

Public Enum enumColumnHeaderLines
    e1lineoftext
End Enum

Public Enum enumAsvFmStatusCode
    Ok
    LTB
End Enum

' Starts the application and keeps per-load, per-direction and result values in Static arrays that
' persist between calls. main creates and initializes the shared synolorApp before showing frmMain
' modally. Each store routine takes a COMND: "LOAD" copies stored values out through its ByRef
' arguments, "SAVE" copies them in, and Loads alone also handles "DELE". Any other command changes
' nothing. IFEL40 reads back what earlier SAVE calls stored and turns it into an error code.
Option Strict Off
Option Explicit On
Public Module basSynolorApp
    Public synolorApp As clscaeApp
    Public frm As frmMain
    <STAThread>
    Public Sub main()
        ' main returns only after the dialog closes.
        Call Application.EnableVisualStyles()
        ' synolorApp must exist and be initialized before the form uses it.
        synolorApp = New clscaeApp
        synolorApp.Construction.Initialize()
        frm = New frmMain
        Call frm.ShowDialog()
    End Sub
    Sub Loads(ByRef LASTNR As Integer, ByRef LKBTYP As Integer, ByRef NDIM As Single, ByRef MDIM As Single, ByRef HDIM As Single, ByRef COMND As String)
        ' The Static arrays keep entries 0..21 across calls, so LASTNR must stay within that
        ' range.
        Static DL(21, 3) As Single                'lastdimensioner, nr,belastningstyp,dimensioner
        Static DLTYP(21) As Integer       'lasttyp nr
        Dim I As Integer
        If COMND = "LOAD" Then            'Ladda
            LKBTYP = DLTYP(LASTNR)
            NDIM = DL(LASTNR, 1)
            MDIM = DL(LASTNR, 2)
            HDIM = DL(LASTNR, 3)
        ElseIf COMND = "SAVE" Then        'Spara
            DLTYP(LASTNR) = LKBTYP
            DL(LASTNR, 1) = NDIM
            DL(LASTNR, 2) = MDIM
            DL(LASTNR, 3) = HDIM
        ElseIf COMND = "DELE" Then        'Ta bort
            ' "DELE" shifts entries LASTNR+1..21 down by one, removing entry LASTNR. Entry 21 is
            ' left in place, so it then appears at both 20 and 21.
            For I = LASTNR To 20 'Element
                DLTYP(I) = DLTYP(I + 1)
                DL(I, 1) = DL(I + 1, 1)
                DL(I, 2) = DL(I + 1, 2)
                DL(I, 3) = DL(I + 1, 3)
            Next
        End If
    End Sub

    Sub SigmaGround(ByRef LASTNR As Integer, ByRef SIGAKT As Single, ByRef SIGTIL As Single, ByRef STJFKT As Single, ByRef PTOT As Single, ByRef LE As Single, ByRef COMND As String)
        ' GRUN keeps load numbers 0..10 only.
        Static GRUN(10, 5) As Single
        If COMND = "LOAD" Then            'Ladda
            SIGAKT = GRUN(LASTNR, 1)
            SIGTIL = GRUN(LASTNR, 2)
            STJFKT = GRUN(LASTNR, 3)
            LE = GRUN(LASTNR, 4)
            PTOT = GRUN(LASTNR, 5)
        ElseIf COMND = "SAVE" Then        'Spara  
            GRUN(LASTNR, 1) = SIGAKT
            GRUN(LASTNR, 2) = SIGTIL
            GRUN(LASTNR, 3) = STJFKT
            GRUN(LASTNR, 4) = LE
            GRUN(LASTNR, 5) = PTOT
        End If
    End Sub
    Sub ResultFile(ByRef IMAXI() As Integer, ByRef LBEX As Single, ByRef LBTX As Single, ByRef LBEY As Single, ByRef LBTY As Single, ByRef COMND As String)
        ' Only slots 5..11 are used. The IMAXI integers are stored as Single and converted back to
        ' Integer on LOAD.
        Static RESULT(11) As Single
        If COMND = "LOAD" Then            'Ladda
            IMAXI(1) = RESULT(5)
            IMAXI(2) = RESULT(6)
            IMAXI(3) = RESULT(7)
            LBEX = RESULT(8)
            LBTX = RESULT(9)
            LBEY = RESULT(10)
            LBTY = RESULT(11)
        ElseIf COMND = "SAVE" Then        'Spara  
            RESULT(5) = IMAXI(1)
            RESULT(6) = IMAXI(2)
            RESULT(7) = IMAXI(3)
            RESULT(8) = LBEX
            RESULT(9) = LBTX
            RESULT(10) = LBEY
            RESULT(11) = LBTY
        End If
    End Sub
    Sub FILR3(ByRef LASTNR As Integer, ByRef RIKTN As Integer, ByRef MD As Single, ByRef VD As Single, ByRef COMND As String)
        ' Holds one pair per load and direction, with MD in index 1 and VD in index 2.
        Static MV(10, 2, 2) As Single        'M,V-värdeA,B,bidrag till R3
        If COMND = "LOAD" Then            'Ladda
            MD = MV(LASTNR, RIKTN, 1)
            VD = MV(LASTNR, RIKTN, 2)
        ElseIf COMND = "SAVE" Then        'Spara 
            MV(LASTNR, RIKTN, 1) = MD
            MV(LASTNR, RIKTN, 2) = VD
        End If
    End Sub
    Sub CrackResult(ByRef RIKTN As Integer, ByRef MDWK As Single, ByRef MSPRIK As Single, ByRef NY As Single, ByRef SRM As Single, ByRef SST As Single, ByRef WK As Single, ByRef COMND As String)
        ' Holds six values per direction, without any load number.
        Static CRRSTWK(2, 6) As Single 'A,B
        If COMND = "LOAD" Then            'Ladda
            MDWK = CRRSTWK(RIKTN, 1)
            MSPRIK = CRRSTWK(RIKTN, 2)
            NY = CRRSTWK(RIKTN, 3)
            SRM = CRRSTWK(RIKTN, 4)
            SST = CRRSTWK(RIKTN, 5)
            WK = CRRSTWK(RIKTN, 6)
        ElseIf COMND = "SAVE" Then        'Spara 
            CRRSTWK(RIKTN, 1) = MDWK
            CRRSTWK(RIKTN, 2) = MSPRIK
            CRRSTWK(RIKTN, 3) = NY
            CRRSTWK(RIKTN, 4) = SRM
            CRRSTWK(RIKTN, 5) = SST
            CRRSTWK(RIKTN, 6) = WK
        End If
    End Sub
    ''' <summary>
    ''' NLAST must be at most 10, because SigmaGround's array ends there.
    ''' </summary>
    Public Function IFEL40(ByVal NLAST As Integer) As Integer
        Dim IMERR As Integer
        Dim LKBTYP As Integer
        Dim NDIM As Single
        Dim MDIM As Single
        Dim HDIM As Single
        Dim PTOT As Single
        Dim SIGAKT As Single
        Dim SIGTIL As Single
        Dim STJFKT As Single
        Dim LE As Single
        Dim WK As Single
        Dim I As Integer
        ' IMERR is never reset inside the loop, so it ends as the code of the last failing load.
        ' For example, load 1 failing with 1 and load 3 failing with 2 returns 2.
        IMERR = 0
        For I = 1 To NLAST
            Call Loads(I, LKBTYP, NDIM, MDIM, HDIM, "LOAD")
            Call SigmaGround(I, SIGAKT, SIGTIL, STJFKT, PTOT, LE, "LOAD")
            If SIGAKT > SIGTIL Then          'Säkerställer att kan gå att beräkna spänningar i grunden utan armering
                IMERR = 1
            ElseIf ((Math.Abs(HDIM) > 0) Or (Math.Abs(MDIM) > 0)) And (STJFKT < 1.0#) Then   'Ej släntstabil utan armering
                IMERR = 2
            End If
        Next
        IFEL40 = IMERR
    End Function

End Module

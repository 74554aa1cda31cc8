' Writes a complete line-based text file from record objects held in seven public block containers
' plus one private closing block. The constructor opens the output file, and GeraArquivo then runs
' the block writers in the order 0, A, C, D, F, M, 1, 9 and closes the writer, so all data must be
' loaded into the BLC_ properties before that single call. Every line goes through GravaLinha,
' which writes it, bumps the per-block counter passed by reference, tallies the line's
' four-character record code into a 9900 entry of block 9, and raises Progresso. Each block writer
' emits an opening record whose IND_MOV says whether the block has data, walks its parent/child
' collections depth-first, and ends with a closing record carrying the block's line count. Block 9
' then writes the per-code tallies and grand totals built up along the way.
Imports System.IO
Public Class EFD
    ''' <summary>
    ''' Public block containers that callers fill before GeraArquivo; the constructor creates each
    ''' one, and their collections are read as they stand at the moment each block is written.
    ''' </summary>
    Public Property BLC_0 As BLOCO_0
    Public Property BLC_A As BLOCO_A
    Public Property BLC_C As BLOCO_C
    Public Property BLC_D As BLOCO_D
    Public Property BLC_F As BLOCO_F
    Public Property BLC_M As BLOCO_M
    Public Property BLC_1 As BLOCO_1
    ''' <summary>
    ''' Kept private because its 9900 tallies are built only by GravaLinha and Grava_Bloco_9 during
    ''' generation; its REG_9001, REG_9900, REG_9990 and REG_9999 members are used without being
    ''' created in this class, so they must already exist.
    ''' </summary>
    Private Property BLC_9 As BLOCO_9
    ''' <summary>
    ''' Line counters, one per block, advanced only by GravaLinha through its ByRef parameter; they
    ''' are never reset, so they hold the totals of one generation run, and block 9 reads all of
    ''' them for its own totals.
    ''' </summary>
    Private _QTD_LIN_0 As Integer
    Private _QTD_LIN_A As Integer
    Private _QTD_LIN_C As Integer
    Private _QTD_LIN_D As Integer
    Private _QTD_LIN_F As Integer
    Private _QTD_LIN_M As Integer
    Private _QTD_LIN_1 As Integer
    Private _QTD_LIN_9 As Integer
    ''' <summary>
    ''' Sum of all eight counters, i.e. the lines written so far; Grava_Bloco_9 computes the same
    ''' sum inline and adds one for the 9999 line.
    ''' </summary>
    Private ReadOnly Property xQTD_LIN As Integer
        Get
            Return _QTD_LIN_0 + _QTD_LIN_1 + _QTD_LIN_9 + _QTD_LIN_A + _QTD_LIN_C + _QTD_LIN_D + _QTD_LIN_F + _QTD_LIN_M
        End Get
    End Property

    Public Property ArquivoTXT As String
    ''' <summary>
    ''' File stream opened by the constructor; it is closed through txt.Close in GeraArquivo, since
    ''' closing a StreamWriter also closes its stream.
    ''' </summary>
    Dim objStream1 As FileStream
    ''' <summary>
    ''' Public writer; anything written to it directly bypasses GravaLinha, so that text would not
    ''' be counted in any block total or 9900 tally.
    ''' </summary>
    Public txt As StreamWriter

    ''' <summary>
    ''' Opens the output file at construction time, before any data is loaded: a blank or
    ''' whitespace-only path falls back to C:\Sped.txt, otherwise the trimmed path is used. An
    ''' existing file there is deleted and FileMode.Create makes a new one, so earlier content is
    ''' gone as soon as the object is built. Passing Nothing fails at the Trim call.
    ''' </summary>
    Sub New(Optional ByVal arquivo As String = "")
        'inicializa o objeto
        BLC_0 = New BLOCO_0
        BLC_A = New BLOCO_A
        BLC_C = New BLOCO_C
        BLC_D = New BLOCO_D
        BLC_F = New BLOCO_F
        BLC_M = New BLOCO_M
        BLC_1 = New BLOCO_1
        BLC_9 = New BLOCO_9
        If arquivo.Trim = "" Then
            'cria o arquivo no default
            If File.Exists("C:\Sped.txt") Then
                File.Delete("C:\Sped.txt")
            End If
            objStream1 = New FileStream("C:\Sped.txt", FileMode.Create)
            ' ASCII encoding replaces any character outside the 7-bit range, such as accented
            ' letters, with '?' in the output.
            txt = New StreamWriter(objStream1, System.Text.Encoding.ASCII)
        Else
            If File.Exists(arquivo.Trim) Then
                File.Delete(arquivo.Trim)
            End If
            objStream1 = New FileStream(arquivo.Trim, FileMode.Create)
            txt = New StreamWriter(objStream1, System.Text.Encoding.ASCII)
        End If
    End Sub

    ''' <summary>
    ''' Block 0 differs from the others: the 0000 header is written before the 0001 opening record
    ''' and is counted in _QTD_LIN_0, so 0990 includes it.
    ''' </summary>
    Private Sub Grava_Bloco_0()
        With BLC_0
            Dim RG0001 As New REGISTRO_0001

            'REGISTRO 0000
            GravaLinha(.REG_0000.RetornaRegistro, _QTD_LIN_0)

            ' The block is marked as having data if any of 0100, 0140, 0500 or 0600 is non-empty
            ' or a 0110 object is set; the 0150 to 0450 records count only through their 0140
            ' parent. All four collections must be non-null for the Count calls.
            If .REG_0100.Count + .REG_0140.Count + .REG_0500.Count + .REG_0600.Count > 0 Or (.REG_0110 IsNot Nothing) Then
                RG0001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados
            Else
                RG0001.IND_MOV = T_IND_MOV.tiBloSemDadosInformados
            End If

            'REGISTRO 0001
            GravaLinha(RG0001.RetornaRegistro, _QTD_LIN_0)

            ' The same IND_MOV value drives both the 0001 line and whether any detail records
            ' follow, so the opening record and the body cannot disagree.
            If RG0001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados Then

                For Each f_0100 In .REG_0100
                    GravaLinha(f_0100.RetornaRegistro, _QTD_LIN_0)
                Next

                If (.REG_0110 IsNot Nothing) Then
                    GravaLinha(.REG_0110.RetornaRegistro, _QTD_LIN_0)
                    ' 0111 is written only when IND_APRO_CRED equals iacMetRatProporc; in that
                    ' case REG_0110.REG_0111 must be set, because its RetornaRegistro is called
                    ' without a null check.
                    If .REG_0110.IND_APRO_CRED = T_IND_APRO_CRED.iacMetRatProporc Then
                        GravaLinha(.REG_0110.REG_0111.RetornaRegistro, _QTD_LIN_0)
                    End If
                End If

                ' Everything under each 0140 is written right after it, depth-first: its 0150,
                ' 0190 and 0200 lines (each 0200 followed by its own 0205, 0206 and 0208), then
                ' 0400 and 0450, before the next 0140 starts.
                For Each f_0140 In .REG_0140
                    GravaLinha(f_0140.RetornaRegistro, _QTD_LIN_0)
                    For Each f_0150 In f_0140.REG_0150
                        GravaLinha(f_0150.RetornaRegistro, _QTD_LIN_0)
                    Next
                    For Each f_0190 In f_0140.REG_0190
                        GravaLinha(f_0190.RetornaRegistro, _QTD_LIN_0)
                    Next
                    For Each f_0200 In f_0140.REG_0200
                        GravaLinha(f_0200.RetornaRegistro, _QTD_LIN_0)
                        For Each f_0205 In f_0200.REG_0205
                            GravaLinha(f_0205.RetornaRegistro, _QTD_LIN_0)
                        Next
                        For Each f_0206 In f_0200.REG_0206
                            GravaLinha(f_0206.RetornaRegistro, _QTD_LIN_0)
                        Next
                        For Each f_0208 In f_0200.REG_0208
                            GravaLinha(f_0208.RetornaRegistro, _QTD_LIN_0)
                        Next
                    Next
                    For Each f_0400 In f_0140.REG_0400
                        GravaLinha(f_0400.RetornaRegistro, _QTD_LIN_0)
                    Next
                    For Each f_0450 In f_0140.REG_0450
                        GravaLinha(f_0450.RetornaRegistro, _QTD_LIN_0)
                    Next
                Next
                For Each f_0500 In .REG_0500
                    GravaLinha(f_0500.RetornaRegistro, _QTD_LIN_0)
                Next

                For Each f_0600 In .REG_0600
                    GravaLinha(f_0600.RetornaRegistro, _QTD_LIN_0)
                Next
            End If

            Dim RG0990 As New REGISTRO_0990
            ' The +1 counts the 0990 line itself, which is not yet written. Example: 0000 and 0001
            ' with no data leaves _QTD_LIN_0 at 2, so 0990 reports 3.
            RG0990.QTD_LIN_0 = _QTD_LIN_0 + 1
            GravaLinha(RG0990.RetornaRegistro, _QTD_LIN_0)

        End With
    End Sub

    ''' <summary>
    ''' Same pattern as the other data blocks: opening A001 with IND_MOV decided by A010 only,
    ''' depth-first output of each A010 with its A100 records and their A110, A111, A120 and A170
    ''' children, then A990 with the block's line count.
    ''' </summary>
    Private Sub Grava_Bloco_A()
        With BLC_A
            Dim RGA001 As New REGISTRO_A001
            ' Only the top-level A010 collection is checked; an A010 with no A100 children still
            ' marks the block as having data and is written on its own.
            If .REG_A010.Count > 0 Then
                RGA001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados
            Else
                RGA001.IND_MOV = T_IND_MOV.tiBloSemDadosInformados
            End If

            'REGISTRO A001
            GravaLinha(RGA001.RetornaRegistro, _QTD_LIN_A)

            If RGA001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados Then
                For Each rga_010 In .REG_A010
                    GravaLinha(rga_010.RetornaRegistro, _QTD_LIN_A)

                    For Each rga_100 In rga_010.REG_A100
                        GravaLinha(rga_100.RetornaRegistro, _QTD_LIN_A)

                        For Each rga_110 In rga_100.REG_A110
                            GravaLinha(rga_110.RetornaRegistro, _QTD_LIN_A)
                        Next

                        For Each rga_111 In rga_100.REG_A111
                            GravaLinha(rga_111.RetornaRegistro, _QTD_LIN_A)
                        Next

                        For Each rga_120 In rga_100.REG_A120
                            GravaLinha(rga_120.RetornaRegistro, _QTD_LIN_A)
                        Next

                        For Each rga_170 In rga_100.REG_A170
                            GravaLinha(rga_170.RetornaRegistro, _QTD_LIN_A)
                        Next
                    Next
                Next
            End If

            Dim rga990 As New REGISTRO_A990
            ' The +1 includes A990 itself; an empty block writes A001 plus A990 and reports 2.
            rga990.QTD_LIN_A = _QTD_LIN_A + 1
            GravaLinha(rga990.RetornaRegistro, _QTD_LIN_A)
        End With
    End Sub

    ''' <summary>
    ''' Block C follows the same open, walk, close pattern with the widest tree: for each C010 the
    ''' groups are written in the sequence C100, C180, C190, C380, C395, C400, C490, C500, C600,
    ''' C800, C860, each parent immediately followed by its own children, so reordering these loops
    ''' reorders the records in the file.
    ''' </summary>
    Private Sub Grava_Bloco_C()
        With BLC_C
            Dim rgC001 As New REGISTRO_C001
            ' As in block A, only C010 decides IND_MOV.
            If .REG_C010.Count > 0 Then
                rgC001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados
            Else
                rgC001.IND_MOV = T_IND_MOV.tiBloSemDadosInformados
            End If

            'REGISTRO C001
            GravaLinha(rgC001.RetornaRegistro, _QTD_LIN_C)

            If rgC001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados Then
                For Each rgC_010 In .REG_C010
                    GravaLinha(rgC_010.RetornaRegistro, _QTD_LIN_C)

                    For Each rgC_100 In rgC_010.REG_C100
                        GravaLinha(rgC_100.RetornaRegistro, _QTD_LIN_C)

                        For Each rgC_110 In rgC_100.REG_C110
                            GravaLinha(rgC_110.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_111 In rgC_100.REG_C111
                            GravaLinha(rgC_111.RetornoRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_120 In rgC_100.REG_C120
                            GravaLinha(rgC_120.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_170 In rgC_100.REG_C170
                            GravaLinha(rgC_170.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_175 In rgC_100.REG_C175
                            GravaLinha(rgC_175.RetornaRegistro, _QTD_LIN_C)
                        Next
                    Next

                    For Each rgC_180 In rgC_010.REG_C180
                        GravaLinha(rgC_180.RetornaRegistro, _QTD_LIN_C)

                        For Each rgC_181 In rgC_180.REG_C181
                            GravaLinha(rgC_181.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgc_185 In rgC_180.REG_C185
                            GravaLinha(rgc_185.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_188 In rgC_180.REG_C188
                            GravaLinha(rgC_188.RetornaRegistro, _QTD_LIN_C)
                        Next
                    Next

                    For Each rgC_190 In rgC_010.REG_C190
                        GravaLinha(rgC_190.RetornaRegistro, _QTD_LIN_C)

                        For Each rgC_191 In rgC_190.REG_C191
                            GravaLinha(rgC_191.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_195 In rgC_190.REG_C195
                            GravaLinha(rgC_195.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_198 In rgC_190.REG_198
                            GravaLinha(rgC_198.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_199 In rgC_190.REG_199
                            GravaLinha(rgC_199.RetornaRegistro, _QTD_LIN_C)
                        Next
                    Next

                    For Each rgC_380 In rgC_010.REG_C380
                        GravaLinha(rgC_380.RetornaRegistro, _QTD_LIN_C)

                        For Each rgC_381 In rgC_380.REG_C381
                            GravaLinha(rgC_381.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_385 In rgC_380.REG_C385
                            GravaLinha(rgC_385.RetornaRegistro, _QTD_LIN_C)
                        Next
                    Next

                    For Each rgC_395 In rgC_010.REG_C395
                        GravaLinha(rgC_395.RetornaRegistro, _QTD_LIN_C)

                        For Each rgc396 In rgC_395.REG_C396
                            GravaLinha(rgc396.RetornaRegistro, _QTD_LIN_C)
                        Next
                    Next

                    For Each rgC_400 In rgC_010.REG_C400
                        GravaLinha(rgC_400.RetornaRegistro, _QTD_LIN_C)

                        ' C405 sits one level below C400: each C405 is followed by its C481 and
                        ' C485 lines before the next C405, and the C489 lines come only after all
                        ' C405 entries of that C400.
                        For Each rgC_405 In rgC_400.REG_C405
                            GravaLinha(rgC_405.RetornaRegistro, _QTD_LIN_C)

                            For Each rgC_481 In rgC_405.REG_C481
                                GravaLinha(rgC_481.RetornaRegistro, _QTD_LIN_C)
                            Next

                            For Each rgC_485 In rgC_405.REG_C485
                                GravaLinha(rgC_485.RetornaRegistro, _QTD_LIN_C)
                            Next

                        Next

                        For Each rgC_489 In rgC_400.REG_C489
                            GravaLinha(rgC_489.RetornaRegistro, _QTD_LIN_C)
                        Next
                    Next

                    For Each rgC_490 In rgC_010.REG_C490
                        GravaLinha(rgC_490.RetornaRegistro, _QTD_LIN_C)

                        For Each rgC_491 In rgC_490.REG_C491
                            GravaLinha(rgC_491.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_495 In rgC_490.REG_C495
                            GravaLinha(rgC_495.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_499 In rgC_490.REG_C499
                            GravaLinha(rgC_499.RetornaRegistro, _QTD_LIN_C)
                        Next
                    Next

                    For Each rgC_500 In rgC_010.REG_C500
                        GravaLinha(rgC_500.RetornaRegistro, _QTD_LIN_C)

                        For Each rgC_501 In rgC_500.REG_C501
                            GravaLinha(rgC_501.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_505 In rgC_500.REG_C505
                            GravaLinha(rgC_505.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_509 In rgC_500.REG_C509
                            GravaLinha(rgC_509.RetornaRegistro, _QTD_LIN_C)
                        Next
                    Next

                    For Each rgC_600 In rgC_010.REG_C600
                        GravaLinha(rgC_600.RetornaRegistro, _QTD_LIN_C)

                        For Each rgC_601 In rgC_600.REG_C601
                            GravaLinha(rgC_601.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_605 In rgC_600.REG_C605
                            GravaLinha(rgC_605.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_609 In rgC_600.REG_C609
                            GravaLinha(rgC_609.RetornaRegistro, _QTD_LIN_C)
                        Next
                    Next

                    For Each rgC_800 In rgC_010.REG_C800
                        GravaLinha(rgC_800.RetornaRegistro, _QTD_LIN_C)

                        For Each rgC_810 In rgC_800.REG_C810
                            GravaLinha(rgC_810.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_820 In rgC_800.REG_C820
                            GravaLinha(rgC_820.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_830 In rgC_800.REG_C830
                            GravaLinha(rgC_830.RetornaRegistro, _QTD_LIN_C)
                        Next
                    Next

                    For Each rgC_860 In rgC_010.REG_C860
                        GravaLinha(rgC_860.RetornaRegistro, _QTD_LIN_C)

                        For Each rgc870 In rgC_860.REG_C870
                            GravaLinha(rgc870.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_880 In rgC_860.REG_C880
                            GravaLinha(rgC_880.RetornaRegistro, _QTD_LIN_C)
                        Next

                        For Each rgC_890 In rgC_860.REG_C890
                            GravaLinha(rgC_890.RetornaRegistro, _QTD_LIN_C)
                        Next
                    Next
                Next
            End If

            Dim rgC990 As New REGISTRO_C990
            ' The +1 counts C990 itself.
            rgC990.QTD_LIN_C = _QTD_LIN_C + 1
            GravaLinha(rgC990.RetornaRegistro, _QTD_LIN_C)
        End With
    End Sub

    ''' <summary>
    ''' Same open, walk, close pattern keyed on D010; for each D010 the groups D100, D200, D300,
    ''' D350, D500 and D600 are written in that order, each with its children right after it.
    ''' </summary>
    Private Sub Grava_Bloco_D()
        With BLC_D
            Dim rgD001 As New REGISTRO_D001
            If .REG_D010.Count > 0 Then
                rgD001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados
            Else
                rgD001.IND_MOV = T_IND_MOV.tiBloSemDadosInformados
            End If

            'REGISTRO D001
            GravaLinha(rgD001.RetornaRegistro, _QTD_LIN_D)

            If rgD001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados Then
                For Each rgD_010 In .REG_D010
                    GravaLinha(rgD_010.RetornaRegistro, _QTD_LIN_D)

                    For Each rgD_100 In rgD_010.REG_D100
                        GravaLinha(rgD_100.RetornaRegistro, _QTD_LIN_D)

                        For Each rgD_101 In rgD_100.REG_D101
                            GravaLinha(rgD_101.RetornaRegistro, _QTD_LIN_D)
                        Next

                        For Each rgD_105 In rgD_100.REG_D105
                            GravaLinha(rgD_105.RetornaRegistro, _QTD_LIN_D)
                        Next

                        For Each rgD_111 In rgD_100.REG_D111
                            GravaLinha(rgD_111.RetornaRegistro, _QTD_LIN_D)
                        Next
                    Next

                    For Each rgD_200 In rgD_010.REG_D200
                        GravaLinha(rgD_200.RetornaRegistro, _QTD_LIN_D)

                        For Each rgD_201 In rgD_200.REG_D201
                            GravaLinha(rgD_201.RetornaRegistro, _QTD_LIN_D)
                        Next

                        For Each rgD_205 In rgD_200.REG_D205
                            GravaLinha(rgD_205.RetornaRegistro, _QTD_LIN_D)
                        Next

                        For Each rgD_209 In rgD_200.REG_D209
                            GravaLinha(rgD_209.RetornaRegistro, _QTD_LIN_D)
                        Next
                    Next

                    For Each rgD_300 In rgD_010.REG_D300
                        GravaLinha(rgD_300.RetornaRegistro, _QTD_LIN_D)

                        For Each rgD_309 In rgD_300.REG_D309
                            GravaLinha(rgD_309.RetornaRegistro, _QTD_LIN_D)
                        Next
                    Next

                    For Each rgD_350 In rgD_010.REG_D350
                        GravaLinha(rgD_350.RetornaRegistro, _QTD_LIN_D)

                        For Each rgD_359 In rgD_350.REG_D359
                            GravaLinha(rgD_359.RetornaRegistro, _QTD_LIN_D)
                        Next
                    Next

                    For Each rgD_500 In rgD_010.REG_D500
                        GravaLinha(rgD_500.RetornaRegistro, _QTD_LIN_D)

                        For Each rgD_501 In rgD_500.REG_D501
                            GravaLinha(rgD_501.RetornaRegistro, _QTD_LIN_D)
                        Next

                        For Each rgD_505 In rgD_500.REG_D505
                            GravaLinha(rgD_505.RetornaRegistro, _QTD_LIN_D)
                        Next

                        For Each rgD_509 In rgD_500.REG_D509
                            GravaLinha(rgD_509.RetornaRegistro, _QTD_LIN_D)
                        Next
                    Next

                    For Each rgD_600 In rgD_010.REG_D600
                        GravaLinha(rgD_600.RetornaRegistro, _QTD_LIN_D)

                        For Each rgD_601 In rgD_600.REG_D601
                            GravaLinha(rgD_601.RetornaRegistro, _QTD_LIN_D)
                        Next

                        For Each rgD_605 In rgD_600.REG_D605
                            GravaLinha(rgD_605.RetornaRegistro, _QTD_LIN_D)
                        Next

                        For Each rgD_609 In rgD_600.REG_D609
                            GravaLinha(rgD_609.RetornaRegistro, _QTD_LIN_D)
                        Next
                    Next
                Next
            End If

            Dim rgD990 As New REGISTRO_D990
            ' The +1 counts D990 itself.
            rgD990.QTD_LIN_D = _QTD_LIN_D + 1
            GravaLinha(rgD990.RetornaRegistro, _QTD_LIN_D)
        End With
    End Sub

    ''' <summary>
    ''' Same pattern keyed on F010; the F150, F525, F600, F700 and F800 groups have no children here
    ''' and are written as flat lists within each F010.
    ''' </summary>
    Private Sub Grava_Bloco_F()
        With BLC_F
            Dim rgF001 As New REGISTRO_F001
            If .REG_F010.Count > 0 Then
                rgF001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados
            Else
                rgF001.IND_MOV = T_IND_MOV.tiBloSemDadosInformados
            End If

            'REGISTRO F001
            GravaLinha(rgF001.RetornaRegistro, _QTD_LIN_F)

            If rgF001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados Then
                For Each rgF_010 In .REG_F010
                    GravaLinha(rgF_010.RetornaRegistro, _QTD_LIN_F)

                    For Each rgF_100 In rgF_010.REG_F100
                        GravaLinha(rgF_100.RetornaRegistro, _QTD_LIN_F)

                        For Each rgF_111 In rgF_100.REG_F111
                            GravaLinha(rgF_111.RetornaRegistro, _QTD_LIN_F)
                        Next
                    Next

                    For Each rgF_120 In rgF_010.REG_F120
                        GravaLinha(rgF_120.RetornaRegistro, _QTD_LIN_F)

                        For Each rgF_129 In rgF_120.REG_F129
                            GravaLinha(rgF_129.RetornaRegistro, _QTD_LIN_F)
                        Next
                    Next

                    For Each rgF_130 In rgF_010.REG_F130
                        GravaLinha(rgF_130.RetornaRegistro, _QTD_LIN_F)

                        For Each rgF_139 In rgF_130.REG_F139
                            GravaLinha(rgF_139.RetornaRegistro, _QTD_LIN_F)
                        Next
                    Next

                    For Each rgF_150 In rgF_010.REG_F150
                        GravaLinha(rgF_150.RetornaRegistro, _QTD_LIN_F)
                    Next

                    For Each rgF_200 In rgF_010.REG_F200
                        GravaLinha(rgF_200.RetornaRegistro, _QTD_LIN_F)

                        For Each rgF_205 In rgF_200.REG_F205
                            GravaLinha(rgF_205.RetornaRegistro, _QTD_LIN_F)
                        Next

                        For Each rgF_210 In rgF_200.REG_F210
                            GravaLinha(rgF_210.RetornaRegistro, _QTD_LIN_F)
                        Next

                        For Each rgF_211 In rgF_200.REG_F211
                            GravaLinha(rgF_211.RetornaRegistro, _QTD_LIN_F)
                        Next
                    Next

                    For Each rgF_500 In rgF_010.REG_F500
                        GravaLinha(rgF_500.RetornaRegistro, _QTD_LIN_F)

                        For Each rgF_509 In rgF_500.REG_F509
                            GravaLinha(rgF_509.RetornaRegistro, _QTD_LIN_F)
                        Next
                    Next

                    For Each rgF_510 In rgF_010.REG_F510
                        GravaLinha(rgF_510.RetornaRegistro, _QTD_LIN_F)

                        For Each rgf_519 In rgF_510.REG_F519
                            GravaLinha(rgf_519.RetornaRegistro, _QTD_LIN_F)
                        Next
                    Next

                    For Each rgF_525 In rgF_010.REG_F525
                        GravaLinha(rgF_525.RetornaRegistro, _QTD_LIN_F)
                    Next

                    For Each rgF_550 In rgF_010.REG_F550
                        GravaLinha(rgF_550.RetornaRegistro, _QTD_LIN_F)

                        For Each rgF_559 In rgF_550.REG_F559
                            GravaLinha(rgF_559.RetornaRegistro, _QTD_LIN_F)
                        Next
                    Next

                    For Each rgF_560 In rgF_010.REG_F560
                        GravaLinha(rgF_560.RetornaRegistro, _QTD_LIN_F)

                        For Each rgF_569 In rgF_560.REG_F569
                            GravaLinha(rgF_569.RetornaRegistro, _QTD_LIN_F)
                        Next
                    Next

                    For Each rgF_600 In rgF_010.REG_F600
                        GravaLinha(rgF_600.RetornaRegistro, _QTD_LIN_F)
                    Next
                    For Each rgF_700 In rgF_010.REG_F700
                        GravaLinha(rgF_700.RetornaRegistro, _QTD_LIN_F)
                    Next
                    For Each rgF_800 In rgF_010.REG_F800
                        GravaLinha(rgF_800.RetornaRegistro, _QTD_LIN_F)
                    Next
                Next
            End If

            Dim rgF990 As New REGISTRO_F990
            ' The +1 counts F990 itself.
            rgF990.QTD_LIN_F = _QTD_LIN_F + 1
            GravaLinha(rgF990.RetornaRegistro, _QTD_LIN_F)
        End With
    End Sub

    ''' <summary>
    ''' Unlike blocks A to F, block M has no single top-level record: nine separate top-level
    ''' collections are written one after another, each parent followed by its children.
    ''' </summary>
    Private Sub Grava_Bloco_M()
        With BLC_M
            Dim rgM001 As New REGISTRO_M001
            ' IND_MOV is set when the combined count of those nine collections is above zero, and
            ' all nine must be non-null for the Count calls. Example: one M200 and nothing else
            ' gives 1 > 0, so the block is marked as having data.
            If .REG_M100.Count + .REG_M200.Count + .REG_M300.Count + .REG_M350.Count + .REG_M400.Count + .REG_M500.Count + .REG_M600.Count + .REG_M700.Count + .REG_M800.Count > 0 Then
                rgM001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados
            Else
                rgM001.IND_MOV = T_IND_MOV.tiBloSemDadosInformados
            End If

            'REGISTRO M001
            GravaLinha(rgM001.RetornaRegistro, _QTD_LIN_M)

            If rgM001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados Then
                For Each rgM_100 In .REG_M100
                    GravaLinha(rgM_100.RetornaRegistro, _QTD_LIN_M)

                    For Each rgm105 In rgM_100.REG_M105
                        GravaLinha(rgm105.RetornaRegistro, _QTD_LIN_M)
                    Next

                    For Each rgM_110 In rgM_100.REG_M110
                        GravaLinha(rgM_110.RetornaRegistro, _QTD_LIN_M)
                    Next
                Next

                For Each rgM_200 In .REG_M200
                    GravaLinha(rgM_200.RetornaRegistro, _QTD_LIN_M)

                    For Each rgM_205 In rgM_200.REG_M205
                        GravaLinha(rgM_205.RetornaRegistro, _QTD_LIN_M)
                    Next

                    For Each rgM_210 In rgM_200.REG_M210
                        GravaLinha(rgM_210.RetornaRegistro, _QTD_LIN_M)
                    Next

                    For Each rgM_211 In rgM_200.REG_M211
                        GravaLinha(rgM_211.RetornaRegistro, _QTD_LIN_M)
                    Next

                    For Each rgM_220 In rgM_200.REG_M220
                        GravaLinha(rgM_220.RetornaRegistro, _QTD_LIN_M)
                    Next

                    For Each rgM_230 In rgM_200.REG_M230
                        GravaLinha(rgM_230.RetornaRegistro, _QTD_LIN_M)
                    Next
                Next

                For Each rgM_300 In .REG_M300
                    GravaLinha(rgM_300.RetornaRegistro, _QTD_LIN_M)
                Next

                For Each rgM_350 In .REG_M350
                    GravaLinha(rgM_350.RetornaRegistro, _QTD_LIN_M)
                Next

                For Each rgM_400 In .REG_M400
                    GravaLinha(rgM_400.RetornaRegistro, _QTD_LIN_M)

                    For Each rgM_410 In rgM_400.REG_M410
                        GravaLinha(rgM_410.RetornaRegistro, _QTD_LIN_M)
                    Next
                Next

                For Each rgM_500 In .REG_M500
                    GravaLinha(rgM_500.RetornaRegistro, _QTD_LIN_M)

                    For Each rgM_505 In rgM_500.REG_M505
                        GravaLinha(rgM_505.RetornaRegistro, _QTD_LIN_M)
                    Next

                    For Each rgM_510 In rgM_500.REG_M510
                        GravaLinha(rgM_510.RetornaRegistro, _QTD_LIN_M)
                    Next
                Next

                For Each rgM_600 In .REG_M600
                    GravaLinha(rgM_600.RetornaRegistro, _QTD_LIN_M)

                    For Each rgM_605 In rgM_600.REG_M605
                        GravaLinha(rgM_605.RetornaRegistro, _QTD_LIN_M)
                    Next

                    For Each rgM_610 In rgM_600.REG_M610
                        GravaLinha(rgM_610.RetornaRegistro, _QTD_LIN_M)
                    Next

                    For Each rgM_611 In rgM_600.REG_M611
                        GravaLinha(rgM_611.RetornaRegistro, _QTD_LIN_M)
                    Next

                    For Each rgM_620 In rgM_600.REG_M620
                        GravaLinha(rgM_620.RetornaRegistro, _QTD_LIN_M)
                    Next

                    For Each rgM_630 In rgM_600.REG_M630
                        GravaLinha(rgM_630.RetornaRegistro, _QTD_LIN_M)
                    Next
                Next
                For Each rgM_700 In .REG_M700
                    GravaLinha(rgM_700.RetornaRegistro, _QTD_LIN_M)
                Next

                For Each rgM_800 In .REG_M800
                    GravaLinha(rgM_800.RetornaRegistro, _QTD_LIN_M)

                    For Each rgM_810 In rgM_800.REG_M810
                        GravaLinha(rgM_810.RetornaRegistro, _QTD_LIN_M)
                    Next
                Next

            End If

            Dim rgM990 As New REGISTRO_M990
            ' The +1 counts M990 itself.
            rgM990.QTD_LIN_M = _QTD_LIN_M + 1
            GravaLinha(rgM990.RetornaRegistro, _QTD_LIN_M)

        End With
    End Sub

    ''' <summary>
    ''' Block 1 uses the block M layout of several top-level collections, with two conditional
    ''' records (1102 and 1502) chosen by the CST_PIS and CST_COFINS values of their parents.
    ''' </summary>
    Private Sub Grava_Bloco_1()
        Dim rg1001 As New REGISTRO_1001
        With BLC_1
            ' Ten collections decide IND_MOV; when all ten are empty the block holds only 1001 and
            ' 1990.
            If .REG_1010.Count + .REG_1020.Count + .REG_1100.Count + .REG_1200.Count + .REG_1300.Count + .REG_1500.Count + .REG_1600.Count + .REG_1700.Count + .REG_1800.Count + .REG_1900.Count > 0 Then
                rg1001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados
            Else
                rg1001.IND_MOV = T_IND_MOV.tiBloSemDadosInformados
            End If

            'REGISTRO 1001
            GravaLinha(rg1001.RetornaRegistro, _QTD_LIN_1)

            If rg1001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados Then
                For Each r1_1010 In .REG_1010
                    GravaLinha(r1_1010.RetornaRegistro, _QTD_LIN_1)
                Next

                For Each r1_1020 In .REG_1020
                    GravaLinha(r1_1020.RetornaRegistro, _QTD_LIN_1)
                Next

                For Each r1_1100 In .REG_1100
                    GravaLinha(r1_1100.RetornaRegistro, _QTD_LIN_1)

                    For Each r1_1101 In r1_1100.REG_1101
                        GravaLinha(r1_1101.RetornaRegistro, _QTD_LIN_1)

                        ' 1102 is written only for the eight CST_PIS values listed (cp53 to cp56
                        ' and cp63 to cp66); for those, REG_1102 must be set since it is used
                        ' without a null check, and for any other value it is skipped even if
                        ' present.
                        If r1_1101.CST_PIS = T_CST_PIS.cp53 Or r1_1101.CST_PIS = T_CST_PIS.cp54 Or r1_1101.CST_PIS = T_CST_PIS.cp55 Or r1_1101.CST_PIS = T_CST_PIS.cp56 Or r1_1101.CST_PIS = T_CST_PIS.cp63 Or r1_1101.CST_PIS = T_CST_PIS.cp64 Or r1_1101.CST_PIS = T_CST_PIS.cp65 Or r1_1101.CST_PIS = T_CST_PIS.cp66 Then
                            GravaLinha(r1_1101.REG_1102.RetornaRegistro, _QTD_LIN_1)
                        End If
                    Next
                Next

                For Each r1_1200 In .REG_1200
                    GravaLinha(r1_1200.RetornaRegistro, _QTD_LIN_1)

                    For Each r1_1210 In r1_1200.REG_1210
                        GravaLinha(r1_1210.RetornaRegistro, _QTD_LIN_1)
                    Next

                    For Each r1_1220 In r1_1200.REG_1220
                        GravaLinha(r1_1220.RetornaRegistro, _QTD_LIN_1)
                    Next
                Next

                For Each r1_1300 In .REG_1300
                    GravaLinha(r1_1300.RetornaRegistro, _QTD_LIN_1)

                Next

                For Each r1_1500 In .REG_1500
                    GravaLinha(r1_1500.RetornaRegistro, _QTD_LIN_1)

                    For Each r1_1501 In r1_1500.REG_1501
                        GravaLinha(r1_1501.RetornaRegistro, _QTD_LIN_1)

                        ' Same rule as 1102 above, applied to CST_COFINS and REG_1502 for cc53 to
                        ' cc56 and cc63 to cc66.
                        If r1_1501.CST_COFINS = T_CST_COFINS.cc53 Or r1_1501.CST_COFINS = T_CST_COFINS.cc54 Or r1_1501.CST_COFINS = T_CST_COFINS.cc55 Or r1_1501.CST_COFINS = T_CST_COFINS.cc56 Or r1_1501.CST_COFINS = T_CST_COFINS.cc63 Or r1_1501.CST_COFINS = T_CST_COFINS.cc64 Or r1_1501.CST_COFINS = T_CST_COFINS.cc65 Or r1_1501.CST_COFINS = T_CST_COFINS.cc66 Then
                            GravaLinha(r1_1501.REG_1502.RetornaRegistro, _QTD_LIN_1)
                        End If
                    Next
                Next

                For Each r1_1600 In .REG_1600
                    GravaLinha(r1_1600.RetornaRegistro, _QTD_LIN_1)

                    For Each r1_1610 In r1_1600.REG_1610
                        GravaLinha(r1_1610.RetornaRegistro, _QTD_LIN_1)
                    Next

                    For Each r1_1620 In r1_1600.REG_1620
                        GravaLinha(r1_1620.RetornaRegistro, _QTD_LIN_1)
                    Next
                Next

                For Each r1_1700 In .REG_1700
                    GravaLinha(r1_1700.RetornaRegistro, _QTD_LIN_1)
                Next

                For Each r1_1800 In .REG_1800
                    GravaLinha(r1_1800.RetornaRegistro, _QTD_LIN_1)

                    For Each r1_1809 In r1_1800.REG_1809
                        GravaLinha(r1_1809.RetornaRegistro, _QTD_LIN_1)
                    Next
                Next

                For Each r1_1900 In .REG_1900
                    GravaLinha(r1_1900.RetornaRegistro, _QTD_LIN_1)
                Next
            End If

            ' 1990 carries _QTD_LIN_1 + 1 so that it counts itself.
            Dim r1_1990 As New REGISTRO_1990
            'REGISTRO 1990
            r1_1990.QTD_LIN_1 = _QTD_LIN_1 + 1
            GravaLinha(r1_1990.RetornaRegistro, _QTD_LIN_1)
        End With
    End Sub

    ''' <summary>
    ''' Must run last: it reads every other block's counter and the 9900 tallies GravaLinha built
    ''' from every line written so far, then writes 9001, the tally lines, 9990 and 9999.
    ''' </summary>
    Private Sub Grava_Bloco_9()
        With BLC_9
            ' Block 0 is left out of this check. When called from GeraArquivo, each of A, C, D, F,
            ' M and 1 has already written at least its opening and closing lines, so the sum is at
            ' least 12 and 9001 is marked as having data on that path.
            If _QTD_LIN_A + _QTD_LIN_C + _QTD_LIN_D + _QTD_LIN_F + _QTD_LIN_M + _QTD_LIN_1 > 0 Then
                .REG_9001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados
            Else
                .REG_9001.IND_MOV = T_IND_MOV.tiBloSemDadosInformados
            End If
            GravaLinha(.REG_9001.RetornaRegistro, _QTD_LIN_9)

            'REGISTROS 9900

            If .REG_9001.IND_MOV = T_IND_MOV.tiBloComDadadosInformados Then
                ' The 9990 and 9999 lines come after the tallies, so their 9900 entries are added
                ' now with a count of 1 set in advance; GravaLinha still bumps these entries when
                ' those lines are written, but by then the tally lines are already in the file.
                Dim r9900_9990 As New REGISTRO_9900
                r9900_9990.REG_BLC = "9990"
                r9900_9990.QTD_REG_BLC = 1
                .REG_9900.Add(r9900_9990)

                Dim r9900_9999 As New REGISTRO_9900
                r9900_9999.REG_BLC = "9999"
                r9900_9999.QTD_REG_BLC = 1
                .REG_9900.Add(r9900_9999)

                ' The 9900 entry starts at 1 and is added last. While the loop below writes each
                ' tally line, GravaLinha finds this entry and adds one; being at the end of the
                ' list, it is printed after N-1 increments. Example: 20 entries make it print 1 +
                ' 19 = 20, the number of 9900 lines. Adding it beforehand also means GravaLinha
                ' finds a match instead of adding to the list this loop is enumerating.
                Dim r9900_9900 As New REGISTRO_9900
                r9900_9900.REG_BLC = "9900"
                r9900_9900.QTD_REG_BLC = 1
                .REG_9900.Add(r9900_9900)

                ' Entries appear in first-seen order, because GravaLinha creates each code's entry
                ' the first time a line of that code is written, so the tally list follows file
                ' order and ends with 9001, 9990, 9999 and 9900.
                For Each registro In .REG_9900
                    GravaLinha(registro.RetornaRegistro, _QTD_LIN_9)
                Next
            End If

            ' The +2 counts the 9990 line and the 9999 line that follows. Example: 9001 plus 20
            ' tally lines leaves _QTD_LIN_9 at 21, so 9990 reports 23.
            .REG_9990.QTD_LIN_9 = _QTD_LIN_9 + 2
            GravaLinha(.REG_9990.RetornaRegistro, _QTD_LIN_9)

            ' Grand total: the counters already include 9990 at this point, and the +1 adds the
            ' 9999 line itself.
            .REG_9999.QTD_LIN = _QTD_LIN_0 + _QTD_LIN_1 + _QTD_LIN_9 + _QTD_LIN_A + _QTD_LIN_C + _QTD_LIN_D + _QTD_LIN_F + _QTD_LIN_M + 1
            GravaLinha(.REG_9999.RetornaRegistro, _QTD_LIN_9)
        End With
    End Sub

    ''' <summary>
    ''' Single-use entry point: the writer is closed at the end and neither the counters nor the
    ''' 9900 list are reset, so a second call would fail when writing to the closed writer.
    ''' </summary>
    Public Sub GeraArquivo()
        ' The call order is the order of the blocks in the file; block 9 has to come last because
        ' it totals the others.
        Grava_Bloco_0()
        Grava_Bloco_A()
        Grava_Bloco_C()
        Grava_Bloco_D()
        Grava_Bloco_F()
        Grava_Bloco_M()
        Grava_Bloco_1()

        Grava_Bloco_9()

        txt.Close()
    End Sub

    ''' <summary>
    ''' Raised after every line with all eight counters; the argument order is 0, 1, 9, A, C, D, F,
    ''' M, not file order. Handlers run synchronously inside GravaLinha, so their time adds to the
    ''' whole write.
    ''' </summary>
    Public Event Progresso(ByVal QTD_LIN_0 As Integer, ByVal QTD_LIN_1 As Integer, ByVal QTD_LIN_9 As Integer, ByVal QTD_LIN_A As Integer, ByVal QTD_LIN_C As Integer, _
                    ByVal QTD_LIN_D As Integer, ByVal QTD_LIN_F As Integer, ByVal QTD_LIN_M As Integer)

    ''' <summary>
    ''' Sole path for output lines: writes the text, increments the counter passed ByRef (the caller
    ''' picks the block it belongs to), updates block 9's per-code tally, then reports progress.
    ''' </summary>
    Private Sub GravaLinha(ByVal Registro As String, ByRef Contador As Integer)
        txt.WriteLine(Registro)
        Contador += 1

        'atualiza o totalizador do registro no bloco 9
        Dim achou As Boolean = False
        ' The record code is the four characters after the first; a line such as "|C100|..."
        ' yields "C100". A line shorter than five characters makes Substring throw after the line
        ' has already been written and counted.
        Dim codigo As String = Registro.Substring(1, 4)
        ' Linear search over the tally list, one pass per line written; only the first entry with
        ' a matching code is incremented, and entries are added only here and in Grava_Bloco_9, so
        ' each code gets one entry.
        For Each r9900 In BLC_9.REG_9900
            If r9900.REG_BLC = codigo Then
                With r9900
                    .QTD_REG_BLC = .QTD_REG_BLC + 1
                End With
                achou = True
                Exit For
            End If
        Next

        ' The first line of a new code creates its entry with count 1, which also sets where that
        ' code appears in the tally list.
        If Not achou Then
            Dim novo As New REGISTRO_9900
            novo.REG_BLC = codigo
            novo.QTD_REG_BLC = 1
            BLC_9.REG_9900.Add(novo)
        End If

        RaiseEvent Progresso(_QTD_LIN_0, _QTD_LIN_1, _QTD_LIN_9, _QTD_LIN_A, _QTD_LIN_C, _QTD_LIN_D, _QTD_LIN_F, _QTD_LIN_M)
    End Sub

End Class

' Builds Zebra label jobs as ZPL text from the rows of dgEtiqueta and manages that grid: its
' styling, row numbering, empty-state message and the adding of looked-up products. Both print
' routines follow the same path. They resolve a printer port, write every label into one text file
' under _pastaTemp named after the user, close it, and then call FecharEImprimir with only the
' port, so the file path has to live in the shared fields _pastaTemp and nomeEtiqueta. The print
' routines read the CProd, NProd, Ref, Etiquetas and Venda cells that Button2_Click fills through
' dtEtiqueta, the table taken from the grid at load.
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Compras.BLL
Imports Vendas.BLL
Imports Cadastro.BLL
Imports Key.Entidades
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmEtiqueta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button2_Click adds a row only when this is above zero; at zero or below the click does
    ''' nothing.
    ''' </summary>
    Dim sCprod As Integer 'Código do Produto
    ''' <summary>
    ''' Created at load as a view over dtConfigGeral.
    ''' </summary>
    Dim ConfigView As DataView
    ''' <summary>
    ''' Holds the product lookup result; Button2_Click copies only its first row and refuses to add
    ''' when it is empty.
    ''' </summary>
    Dim dtProdutoTmp As DataTable
    ''' <summary>
    ''' Backing table of dgEtiqueta; it is taken from the grid at load, and each added product is
    ''' appended here before the grid is rebound to it.
    ''' </summary>
    Dim dtEtiqueta As DataTable


    ''' <summary>
    ''' Prints two labels side by side per ZPL format block, left at x 40 and right at x 450. A
    ''' label counter runs across grid rows, so one block can hold the last copy of one product and
    ''' the first copy of the next.
    ''' </summary>
    Public Sub IoptZebra_5x3_2X()
        ' These fields are set before anything else because FecharEImprimir gets no path argument
        ' and works from them.
        _pastaTemp = "C:\Solar\Temp"
        nomeEtiqueta = usuario.NUsuario.RemoveCe
        Dim k = dgEtiqueta.RowCount
        Dim txt As String = ""
        Dim nqt As Integer = 0
        ' First looks for a printer entry named after the user code; if none is found, the generic
        ' "ZB" entry is looked up with the flag set to True.
        Dim NomeImpressora As String = "ZB" & usuario.CUsuario
        Dim portaImpressora As String = ""
        Dim Obs As String = ""
        Dim dt2 As New DataTable
        Try
            _ObterRelacaoPrinterDraft = New ObterRelacaoPrinterDraftBo
            dt2 = _ObterRelacaoPrinterDraft.ObterRelacaoPrinterDraft(NomeImpressora, False)
            If dt2.Rows.Count = 0 Then
                dt2 = _ObterRelacaoPrinterDraft.ObterRelacaoPrinterDraft("ZB", True)
            End If
            ' Only the first matching row is used. With no match at all, the port falls back to
            ' "prn".
            If dt2.Rows.Count > 0 Then
                NomeImpressora = Trim(dt2.Rows(0).Item("NPrint").ToString)
                portaImpressora = Trim(dt2.Rows(0).Item("pORTA").ToString)
                Obs = Trim(dt2.Rows(0).Item("Obs").ToString)
            Else
                portaImpressora = "prn"
            End If



            If Directory.Exists(_pastaTemp) = False Then
                Directory.CreateDirectory(_pastaTemp)
            End If

            ' One file per user name, so each run replaces that user's previous job; the delete
            ' below clears the old content.
            Dim NomeRelatorio = _pastaTemp & "\" & nomeEtiqueta & ".txt"

            If File.Exists(NomeRelatorio) Then
                File.Delete(NomeRelatorio)
            End If

            ' Blocks the calling thread for two seconds before the new file is opened.
            Thread.Sleep(2000)
            Dim ok As Boolean = False
            Dim sw As New StreamWriter(NomeRelatorio)
            Dim imprimir As Boolean = False
            Dim qtd_en As Integer = 0
            Dim qtd_sai As Integer = 0
            Dim It As Integer = 0
            Dim Head As String = ""
            Dim Head2 As String = ""
            ' The two logo graphics are filled only when the logged-in company's CGC contains this
            ' value; otherwise Head and Head2 stay empty and blank lines are written in their
            ' place.
            If DadosEmpresaLogada.CGC.Contains("11222333000181") Then
                Head = "^FO90,20^GFA,2937,2937,33,,::X07FF8,W0JFE,V07KF,U03LF8,U0MFC,T03MFC,T0IFC03FFEgN01EK04,S03FF8I07FEgN03FK0E,S07FCJ03FEgN07FK0E,R01FFK01FEgN0FFJ01E,R03FCK01FEgN0FFJ03F,R0FFL01FEgM01FFJ07F,Q01FEL03FCgM01FEJ077,Q03FCL03FCgM01FEJ0E38,Q07FM07F8gN0FCI01E38,P01FEM07FgO07J03C38,P03FCM0FEgT03C3C,P07F8L01FCgT0783C,P07F8L01FL07EI04I03807I0EI03C007J0F03C,P0FFM03EK03FF803F001F01F803F001FF01F8I0F01E,O01FEM01L0IFC0FF00FF03FC07F807FF03F8001E01EI06,O03FCS03IFC1FF00FF07FC0FF80IF8FF8003E01E01FE,O07FCS07IFE3FF01FE0FFC3FF83IF9FF8007C01F7FF8,O07F8R01JFE7FF01FE3FFC7FF07EFF3FF8007C01IFE,O0FF8R03NF01FE7FFC7FF0FCKFI0F80IFE,N01FFS07F93JFE03FCIFC07E1F8KF001F8IFE,N01FFS07F03JFE03FCIFC07E3F8KF003KF8,N01FFS0FF03FF3FE07F8E7FC0FC7F1FDDFE003KF8,N03FER01FE03FC3FC07F807FC0F8FF3F01FE007IFCFC,N03FER03FI0FC3FC0FF807F81F8IFE01FE00JF0FC,N03FEO03003EI0FC3FC0FF007F81F1IF803FC01IFC0FC,N07FEO0F007E0C1F87F81FF007F83E1FFC003FC03IF00FE,N07FEN03F007E1E3F87F83FF007F87C3FEI03FC07FFE00FE,N07FEM01FF00FE1C3F07F03FF00FF8783FCI07F80IF8007E,N07FFM07FF00FC183F0FF07FE00FF0F87F8I07F81IF8007F,N03FFL03IF00F8003E0FF0FFE00FF1F07F8020FF03IFI07F,N03FF8J01JF00FC027E1FE1FFE00FF3E07F8070FF03IFI07F,N03FFCI01JFE01FF03FC1FE3FFC00FF7C0FF80F0FF33IFI07F8,N01IF003KFE01FE07F81FE7BFFC0IF80FF81F1IF7IF8007F8,N01QFE01FE07F03IF3FFC1IF00FF87E1MFC003F8,O0QFE01JFE03FFE7FF81FFE00FFDF81FFEJFE003F8,O07MF3FFE01JFC03FF87FF01FFC00JF01FF9KF803FC,O03LF83FFC01JF807FF07FE03FFI0IFE03FF3KFC03FC,O01KFC03FFC01JF007FE07FC03FEI0IFC03FE3LF03FC,P0JFE003FFC00IFC007F807F803FCI0IF003FC7LFE3FE,P01FFEI03FFC007FFI07F007E003FJ0FFC003F0FF9MFE,W03FFC003F8I0380038003CJ03FI01C0FF07LFE,W03FF8,W07FF8,W07FF8T03PF,W07hFC,U03hMFC,R03hQF,P07hGFC,N03gRFC,M07gKFE,L0gGFC,K0WFE,J07TFC,I03UFC,001QFE00FF8gY0181,007PFJ0FF8K04gI0210C68C4300C8,01OFCJ01FFgH0230C6D81030C40C4308CC,07NF8K01FFS0843018180630C4D81031C40E4318CE,1NFM01FEI08608033199C430C0100638C4D83018C6024218C7,3MFN01FE001860C233119C030C0300618C4983C18CC030218C3,7LF8N03FC001C60C6330186010603C0618CC18300IC01821883,7KF8O03FCI0C60461301020583030060IC18304IC11861918,7JFCP07F8I0C60C63301138981030064IC183248CF98860E08,7IFEQ07FJ066266330I180810300648CC1F3E,3IF8Q0FFI026606623031190D803E04,1IFCQ0FEI024646641011,0IFEP01FCK04I0E,07IFP03FCO03,01IF8O07F8O018,00IFEO0FF,003IFN03FE,I0IFCM07FC,I03IFL01FF,J0IFEK07FE,J03IFEI07FF8,K07NFE,L07MF8,M03JFE,,:^FS"
                Head2 = "^FO505,20^GFA,2937,2937,33,,::X07FF8,W0JFE,V07KF,U03LF8,U0MFC,T03MFC,T0IFC03FFEgN01EK04,S03FF8I07FEgN03FK0E,S07FCJ03FEgN07FK0E,R01FFK01FEgN0FFJ01E,R03FCK01FEgN0FFJ03F,R0FFL01FEgM01FFJ07F,Q01FEL03FCgM01FEJ077,Q03FCL03FCgM01FEJ0E38,Q07FM07F8gN0FCI01E38,P01FEM07FgO07J03C38,P03FCM0FEgT03C3C,P07F8L01FCgT0783C,P07F8L01FL07EI04I03807I0EI03C007J0F03C,P0FFM03EK03FF803F001F01F803F001FF01F8I0F01E,O01FEM01L0IFC0FF00FF03FC07F807FF03F8001E01EI06,O03FCS03IFC1FF00FF07FC0FF80IF8FF8003E01E01FE,O07FCS07IFE3FF01FE0FFC3FF83IF9FF8007C01F7FF8,O07F8R01JFE7FF01FE3FFC7FF07EFF3FF8007C01IFE,O0FF8R03NF01FE7FFC7FF0FCKFI0F80IFE,N01FFS07F93JFE03FCIFC07E1F8KF001F8IFE,N01FFS07F03JFE03FCIFC07E3F8KF003KF8,N01FFS0FF03FF3FE07F8E7FC0FC7F1FDDFE003KF8,N03FER01FE03FC3FC07F807FC0F8FF3F01FE007IFCFC,N03FER03FI0FC3FC0FF807F81F8IFE01FE00JF0FC,N03FEO03003EI0FC3FC0FF007F81F1IF803FC01IFC0FC,N07FEO0F007E0C1F87F81FF007F83E1FFC003FC03IF00FE,N07FEN03F007E1E3F87F83FF007F87C3FEI03FC07FFE00FE,N07FEM01FF00FE1C3F07F03FF00FF8783FCI07F80IF8007E,N07FFM07FF00FC183F0FF07FE00FF0F87F8I07F81IF8007F,N03FFL03IF00F8003E0FF0FFE00FF1F07F8020FF03IFI07F,N03FF8J01JF00FC027E1FE1FFE00FF3E07F8070FF03IFI07F,N03FFCI01JFE01FF03FC1FE3FFC00FF7C0FF80F0FF33IFI07F8,N01IF003KFE01FE07F81FE7BFFC0IF80FF81F1IF7IF8007F8,N01QFE01FE07F03IF3FFC1IF00FF87E1MFC003F8,O0QFE01JFE03FFE7FF81FFE00FFDF81FFEJFE003F8,O07MF3FFE01JFC03FF87FF01FFC00JF01FF9KF803FC,O03LF83FFC01JF807FF07FE03FFI0IFE03FF3KFC03FC,O01KFC03FFC01JF007FE07FC03FEI0IFC03FE3LF03FC,P0JFE003FFC00IFC007F807F803FCI0IF003FC7LFE3FE,P01FFEI03FFC007FFI07F007E003FJ0FFC003F0FF9MFE,W03FFC003F8I0380038003CJ03FI01C0FF07LFE,W03FF8,W07FF8,W07FF8T03PF,W07hFC,U03hMFC,R03hQF,P07hGFC,N03gRFC,M07gKFE,L0gGFC,K0WFE,J07TFC,I03UFC,001QFE00FF8gY0181,007PFJ0FF8K04gI0210C68C4300C8,01OFCJ01FFgH0230C6D81030C40C4308CC,07NF8K01FFS0843018180630C4D81031C40E4318CE,1NFM01FEI08608033199C430C0100638C4D83018C6024218C7,3MFN01FE001860C233119C030C0300618C4983C18CC030218C3,7LF8N03FC001C60C6330186010603C0618CC18300IC01821883,7KF8O03FCI0C60461301020583030060IC18304IC11861918,7JFCP07F8I0C60C63301138981030064IC183248CF98860E08,7IFEQ07FJ066266330I180810300648CC1F3E,3IF8Q0FFI026606623031190D803E04,1IFCQ0FEI024646641011,0IFEP01FCK04I0E,07IFP03FCO03,01IF8O07F8O018,00IFEO0FF,003IFN03FE,I0IFCM07FC,I03IFL01FF,J0IFEK07FE,J03IFEI07FF8,K07NFE,L07MF8,M03JFE,,:^FS"
            End If
            ' Rows whose CProd is not a number above zero are skipped entirely, since Val gives 0
            ' for non-numeric text.
            For I As Integer = 0 To dgEtiqueta.RowCount - 1
                If Val(dgEtiqueta.Rows(I).Cells("CProd").Value) > 0 Then
                    ' Number of copies for this row; at zero or below the inner loop does not run
                    ' and the row prints nothing.
                    Dim CT As Integer = dgEtiqueta.Rows(I).Cells("Etiquetas").Value
                    For J As Integer = 1 To CT
                        ' It cycles 1, 2, 1, 2 across all rows. Example: row A with 3 copies and
                        ' row B with 1 gives A-left/A-right in the first block and A-left/B-right
                        ' in the second.
                        It += 1
                        If It = 1 Then
                            ' ^XA opens a new label format; only the left position opens one, and
                            ' the matching ^XZ comes after the right position or at the very end.
                            sw.WriteLine("^XA")
                            sw.WriteLine(Head)
                            sw.WriteLine("^CF0,30")
                            sw.WriteLine("^FO40,110^FDCODIGO: " & dgEtiqueta.Rows(I).Cells("CProd").Value.ToString & "^FS")
                            sw.WriteLine("^CF0,20")
                            Dim Prod As String = dgEtiqueta.Rows(I).Cells("NProd").Value.ToString
                            Try
                                ' The name is printed in up to three lines of 34 characters taken
                                ' at positions 1, 35 and 69, so characters past 102 never appear;
                                ' Mid returns an empty string when the start lies beyond the text.
                                Prod = Mid(dgEtiqueta.Rows(I).Cells("NProd").Value.ToString, 1, 34).AlinT(34)
                                sw.WriteLine("^FO40,150^FD" & Prod & "^FS")
                                Prod = Mid(dgEtiqueta.Rows(I).Cells("NProd").Value.ToString, 35, 34).AlinT(34)
                                sw.WriteLine("^FO40,170^FD" & Prod & "^FS")
                                Prod = Mid(dgEtiqueta.Rows(I).Cells("NProd").Value.ToString, 69, 34).AlinT(34)
                                sw.WriteLine("^FO40,190^FD" & Prod & "^FS")
                            Catch ex As Exception
                            End Try


                            ' ^BY sets module width 2, ratio 2 and height 70 dots for the Code 128
                            ' barcode (^BC) that follows.
                            sw.WriteLine("^BY2,2,70")
                            ' The barcode carries the reference when chkReferencia is ticked,
                            ' otherwise the product code.
                            If chkReferencia.Checked Then
                                sw.WriteLine("^FO100,220^BC^FD" & dgEtiqueta.Rows(I).Cells("Ref").Value.ToString & "^FS")
                            Else
                                sw.WriteLine("^FO100,220^BC^FD" & dgEtiqueta.Rows(I).Cells("CProd").Value.ToString & "^FS")
                            End If
                        End If
                        If It = 2 Then
                            sw.WriteLine(Head2)
                            sw.WriteLine("^CF0,30")
                            sw.WriteLine("^FO450,110^FDCODIGO: " & dgEtiqueta.Rows(I).Cells("CProd").Value.ToString & "^FS")
                            sw.WriteLine("^CF0,20")
                            Dim Prod As String = dgEtiqueta.Rows(I).Cells("NProd").Value.ToString
                            Try
                                Prod = Mid(dgEtiqueta.Rows(I).Cells("NProd").Value.ToString, 1, 34).AlinT(34)
                                sw.WriteLine("^FO450,150^FD" & Prod & "^FS")
                                Prod = Mid(dgEtiqueta.Rows(I).Cells("NProd").Value.ToString, 35, 34).AlinT(34)
                                sw.WriteLine("^FO450,170^FD" & Prod & "^FS")
                                Prod = Mid(dgEtiqueta.Rows(I).Cells("NProd").Value.ToString, 69, 34).AlinT(34)
                                sw.WriteLine("^FO450,190^FD" & Prod & "^FS")
                            Catch ex As Exception
                            End Try

                            sw.WriteLine("^BY2,2,70")
                            If chkReferencia.Checked Then
                                sw.WriteLine("^FO510,220^BC^FD" & dgEtiqueta.Rows(I).Cells("Ref").Value.ToString & "^FS")
                            Else
                                sw.WriteLine("^FO510,220^BC^FD" & dgEtiqueta.Rows(I).Cells("CProd").Value.ToString & "^FS")
                            End If
                            ' Resetting here marks the pair as full, which the check further down
                            ' uses to close the format.
                            It = 0
                        End If
                        ' The last copy of the last grid row closes the format even when only the
                        ' left half was filled. Example: three copies in total leaves It at 1
                        ' after the third, and this branch writes the closing ^XZ.
                        If I = dgEtiqueta.RowCount - 1 Then
                            If J = CT Then
                                sw.WriteLine("^XZ")
                                Exit For
                            End If
                        End If
                        ' A completed pair closes its format so the next label opens a fresh ^XA.
                        If It = 0 Then
                            sw.WriteLine("^XZ")
                        End If
                    Next
                End If
            Next


            ' The file is flushed and closed before printing so the whole job is on disk when
            ' FecharEImprimir runs.
            sw.Flush()
            sw.Close()


            ' Only the port is passed; the file to send is identified through _pastaTemp and
            ' nomeEtiqueta.
            FecharEImprimir(portaImpressora)
        Catch ex As Exception
        Finally
            ' Runs on success and on failure, releasing the lookup object and forcing a
            ' collection; errors inside the Try are swallowed, so the user gets no message.
            _ObterRelacaoPrinterDraft = Nothing
            GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' Same printer lookup, file handling and closing rules as IoptZebra_5x3_2X, but three labels
    ''' per format block at x 1, 286 and 561. The counter cycles 1 to 3 instead of 1 to 2, and each
    ''' label shows the company's fantasy name, a divider, the code, the name and the price with no
    ''' barcode.
    ''' </summary>
    Public Sub IoptZebra_33x22()

        _pastaTemp = "C:\Solar\Temp"
        nomeEtiqueta = usuario.NUsuario.RemoveCe
        Dim k = dgEtiqueta.RowCount
        Dim txt As String = ""
        Dim nqt As Integer = 0
        Dim NomeImpressora As String = "ZB" & usuario.CUsuario
        Dim portaImpressora As String = ""
        Dim Obs As String = ""
        Dim dt2 As New DataTable
        Try
            _ObterRelacaoPrinterDraft = New ObterRelacaoPrinterDraftBo
            dt2 = _ObterRelacaoPrinterDraft.ObterRelacaoPrinterDraft(NomeImpressora, False)
            If dt2.Rows.Count = 0 Then
                dt2 = _ObterRelacaoPrinterDraft.ObterRelacaoPrinterDraft("ZB", True)
            End If
            If dt2.Rows.Count > 0 Then
                NomeImpressora = Trim(dt2.Rows(0).Item("NPrint").ToString)
                portaImpressora = Trim(dt2.Rows(0).Item("pORTA").ToString)
                Obs = Trim(dt2.Rows(0).Item("Obs").ToString)
            Else
                portaImpressora = "prn"
            End If



            If Directory.Exists(_pastaTemp) = False Then
                Directory.CreateDirectory(_pastaTemp)
            End If

            Dim NomeRelatorio = _pastaTemp & "\" & nomeEtiqueta & ".txt"

            If File.Exists(NomeRelatorio) Then
                File.Delete(NomeRelatorio)
            End If

            Thread.Sleep(2000)
            Dim ok As Boolean = False
            Dim sw As New StreamWriter(NomeRelatorio)
            Dim imprimir As Boolean = False
            Dim qtd_en As Integer = 0
            Dim qtd_sai As Integer = 0
            Dim It As Integer = 0

            For I As Integer = 0 To dgEtiqueta.RowCount - 1
                If Val(dgEtiqueta.Rows(I).Cells("CProd").Value) > 0 Then
                    Dim CT As Integer = dgEtiqueta.Rows(I).Cells("Etiquetas").Value
                    For J As Integer = 1 To CT
                        It += 1
                        If It = 1 Then
                            sw.WriteLine("^XA")
                            sw.WriteLine("^CF0,20")
                            ' The divider below is a ^GB box 230 dots wide and 1 dot high, drawn
                            ' under the company name on each label.
                            sw.WriteLine("^FO01,30^FD" & DadosEmpresaLogada.Fant & "^FS")
                            sw.WriteLine("^CF0,10")
                            sw.WriteLine("^FO01,60^GB230,1,1^FS")
                            sw.WriteLine("^CF0,20")
                            sw.WriteLine("^FO01,70^FDCODIGO: " & dgEtiqueta.Rows(I).Cells("CProd").Value.ToString & "^FS")
                            sw.WriteLine("^CF0,20")
                            ' Name cut to its first 23 characters so it fits on one line of the
                            ' narrow label.
                            Dim Prod As String = dgEtiqueta.Rows(I).Cells("NProd").Value.ToString.Left(23)
                            sw.WriteLine("^FO01,100^FD" & Prod & "^FS")
                            sw.WriteLine("^CF0,25")
                            ' Price from the Venda cell, formatted with two decimals and prefixed
                            ' with R$.
                            sw.WriteLine("^FO04,130^FDR$ " & FormatNumber(dgEtiqueta.Rows(I).Cells("Venda").Value.ToString.Left(23), 2) & "^FS")
                        End If
                        If It = 2 Then
                            sw.WriteLine("^CF0,20")
                            sw.WriteLine("^FO286,30^FD" & DadosEmpresaLogada.Fant & "^FS")
                            sw.WriteLine("^CF0,10")
                            sw.WriteLine("^FO286,60^GB230,1,1^FS")
                            sw.WriteLine("^CF0,20")
                            sw.WriteLine("^FO286,70^FDCODIGO: " & dgEtiqueta.Rows(I).Cells("CProd").Value.ToString & "^FS")
                            sw.WriteLine("^CF0,20")
                            Dim Prod As String = dgEtiqueta.Rows(I).Cells("NProd").Value.ToString.Left(23)
                            sw.WriteLine("^FO286,100^FD" & Prod & "^FS")
                            sw.WriteLine("^CF0,25")
                            sw.WriteLine("^FO291,130^FDR$ " & FormatNumber(dgEtiqueta.Rows(I).Cells("Venda").Value.ToString.Left(23), 2) & "^FS")
                        End If
                        If It = 3 Then
                            sw.WriteLine("^CF0,20")
                            sw.WriteLine("^FO561,30^FD" & DadosEmpresaLogada.Fant & "^FS")
                            sw.WriteLine("^CF0,10")
                            sw.WriteLine("^FO561,60^GB230,1,1^FS")
                            sw.WriteLine("^CF0,20")
                            sw.WriteLine("^FO561,70^FDCODIGO: " & dgEtiqueta.Rows(I).Cells("CProd").Value.ToString & "^FS")
                            sw.WriteLine("^CF0,20")
                            Dim Prod As String = dgEtiqueta.Rows(I).Cells("NProd").Value.ToString.Left(23)
                            sw.WriteLine("^FO561,100^FD" & Prod & "^FS")
                            sw.WriteLine("^CF0,25")
                            sw.WriteLine("^FO566,130^FDR$ " & FormatNumber(dgEtiqueta.Rows(I).Cells("Venda").Value.ToString.Left(23), 2) & "^FS")
                            ' The third position fills the block, so resetting here lets the check
                            ' below close the format.
                            It = 0
                        End If
                        ' As in the two-across layout, the final copy closes a partly filled
                        ' block, e.g. four copies leaves It at 1 and ends with one label in the
                        ' left column.
                        If I = dgEtiqueta.RowCount - 1 Then
                            If J = CT Then
                                sw.WriteLine("^XZ")
                                Exit For
                            End If
                        End If
                        If It = 0 Then
                            sw.WriteLine("^XZ")
                        End If
                    Next
                End If
            Next


            sw.Flush()
            sw.Close()


            FecharEImprimir(portaImpressora)
        Catch ex As Exception
        Finally
            _ObterRelacaoPrinterDraft = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Styles dgEtiqueta's headers, cells and alternating rows; GridColor is set twice and Silver,
    ''' the later value, is the one that stays.
    ''' </summary>
    Private Sub PFormataGridView()
        With Me.dgEtiqueta
            ' Keeps binding to dtEtiqueta from adding columns, so only the columns defined on the
            ' grid appear.
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Draws a zero-padded row number in the row header after each row paints.
    ''' </summary>
    Private Sub dgEtiqueta_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgEtiqueta.RowPostPaint
        Try

            Dim strRowNumber As String =
                             (e.RowIndex + 1).ToString()

            ' Pads to the digit count of RowCount, e.g. with 120 rows row 5 shows as "005", so
            ' every number has the same width.
            While strRowNumber.Length < dgEtiqueta.RowCount.ToString().Length

                strRowNumber = "0" & strRowNumber
            End While

            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Font)

            ' The header only ever widens, to the measured text width plus 20, so longer numbers
            ' are never clipped.
            If dgEtiqueta.RowHeadersWidth <
                CInt(size.Width + 20) Then

                dgEtiqueta.RowHeadersWidth = CInt(size.Width + 20)
            End If

            Dim b As Brush = SystemBrushes.ControlText

            ' Drawn 15 points in from the row's left edge and centred vertically within the row
            ' height.
            e.Graphics.DrawString(strRowNumber, Font, b, e.RowBounds.Location.X + 15,
                                  e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception
            ' Any drawing error is shown to the user in a modal message box.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message,
            TipoMensagem.Erro)
            frmModalGlobal.ShowDialog()
        End Try


    End Sub
    ''' <summary>
    ''' Shows lblMensagem only while the grid has no rows; it is called after load and after each
    ''' product is added.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If dgEtiqueta.RowCount = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    Private Sub dgEtiqueta_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEtiqueta.CellClick
    End Sub

    ''' <summary>
    ''' Sets up the form, labels and grid, then schedules the focus move to the product field.
    ''' </summary>
    Private Sub frmEtiqueta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckForIllegalCrossThreadCalls = False
        fade_in()
        Maximizar()
        lblUsuario.Text += usuario.NUsuario.ToString


        Try
            Dim v As Version = My.Application.Info.Version
            ' If reading the company data fails, the catch below shows the version alone without
            ' the connection details.
            lblVersao.Text = "Versão:  " & Assembly.GetExecutingAssembly().GetName().Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            v = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & Assembly.GetExecutingAssembly().GetName().Version.ToString()

        End Try

        ChecarPermissaoUsuarioModulo()

        ConfigView = New DataView(dtConfigGeral)


        ' The grid's current contents become dtEtiqueta, which Button2_Click extends and rebinds.
        dtEtiqueta = dgEtiqueta.GetDataTableFromDataGridView
        ' The focus move is left to FocusTimer so it happens after the form has finished loading.
        FocusTimer.Enabled = True
        PFormataGridView()
        VerificaDadosDataGrid()

    End Sub
    ''' <summary>
    ''' Runs once per enable: the timer switches itself off and moves focus to txtCprod for the next
    ''' product entry.
    ''' </summary>
    Private Sub tm1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FocusTimer.Tick
        FocusTimer.Enabled = False
        txtCprod.Focus()
    End Sub

    ''' <summary>
    ''' Adds the currently looked-up product as a new label row, unless the note option is selected.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' With optNota checked, labels are meant to come from a note, so this button only explains
        ' that and adds nothing.
        If optNota.Checked Then
            frmModalGlobal = New MetroMessageBox("Faça a escolha correta.", "Esta não é a Escolha Certa, visto que escolheu gerar Etiquetas a partir de um Produto Cadastrado.",
            TipoMensagem.OK, TipoGravidade.Informação)
            frmModalGlobal.ShowDialog()
        Else
            If sCprod > 0 Then
                ' sCprod can be set while the lookup table is empty; in that case the user is told
                ' to search again and nothing is added.
                If dtProdutoTmp.Rows.Count = 0 Then
                    frmModalGlobal = New MetroMessageBox("Não conseguimos encontrar o cadastro.", "Clique no campo de pesquisa e pressione enter para localizar o produto.",
                          TipoMensagem.OK, TipoGravidade.Informação)
                    frmModalGlobal.ShowDialog()
                    Exit Sub
                End If
                ' rowNew is a shared field, and each click replaces it with a fresh row from
                ' dtEtiqueta's schema.
                rowNew = dtEtiqueta.NewRow
                rowNew("CProd") = dtProdutoTmp.Rows(0).Item("CProd")
                rowNew("Ref") = dtProdutoTmp.Rows(0).Item("Ref")
                rowNew("NProd") = dtProdutoTmp.Rows(0).Item("NProd")
                rowNew("PFisico") = FormatNumber(dtProdutoTmp.Rows(0).Item("Fisico"), 2)
                ' Each new row starts at one copy; the print routines read this cell as the copy
                ' count.
                rowNew("Etiquetas") = "1,00"
                rowNew("Venda") = FormatNumber(dtProdutoTmp.Rows(0).Item("Venda"), 2)
                rowNew("VVista") = FormatNumber(dtProdutoTmp.Rows(0).Item("VVista"), 2)

                dtEtiqueta.Rows.Add(rowNew)
                ' Accepting changes leaves every row unchanged, so the table carries no
                ' pending-add state into later binding.
                dtEtiqueta.AcceptChanges()
                ' Rebinding refreshes the grid; VerificaDadosDataGrid then hides the empty
                ' message, and the field is cleared for the next code.
                dgEtiqueta.DataSource = dtEtiqueta
                VerificaDadosDataGrid()
                txtCprod.Text = ""
                ' The timer puts focus back in txtCprod once the click handling finishes.
                FocusTimer.Enabled = True
            End If
        End If
    End Sub

End Class

' Builds the data for one REGISTRO_0140 record: a list of exactly one record holding the logged-in
' company's identification and its child lists of REGISTRO_0150 participants, REGISTRO_0190 units
' and REGISTRO_0200 items. Participants come from the rows of dtSaidas and then dtSaidasS, looked
' up in dvPessoas. Units and items come from dtProdutosESV rows that match a document in dvSaidas
' or dvSaidasS. Three local key lists keep each participant, unit and item from being added twice.
' The form-level views and filter strings (filtroOut, filtro, dvPessoas, dvSaidas, dvSaidasS, dv)
' are overwritten as the method runs, so their RowFilter values change for any other code on this
' form.
Imports Key.Entidades
Imports SpedPisCofins
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmSpedContribuicoes
    Inherits Form


#Region "Global"

#End Region
#Region "Bloco C ESB"

#End Region
#Region "Propriedades"
#End Region

#Region "0140"
    ''' <summary>
    ''' Returns a one-element list, or Nothing when an exception is caught, because the Catch branch
    ''' shows a message and leaves the function without a Return. y only chooses COD_EST; every
    ''' other field comes from the form's loaded tables and DadosEmpresaLogada.
    ''' </summary>
    Public Function F_REGISTRO_0140(y As Integer) As List(Of REGISTRO_0140)
        Try


            ' Client codes already handled. Both sales loops share this list, so a client present
            ' in dtSaidas and dtSaidasS yields one REGISTRO_0150, built from the first row met.
            Dim Participantes0150 As New List(Of String)
            ' Unit keys use the uppercased UN text, so "un" and "UN" count as one unit.
            Dim Unidades0190 As New List(Of String)
            ' Item keys use the CProd value after ZeroFill with width 5, which is the same value
            ' later written to COD_ITEM.
            Dim Produtos0200 As New List(Of String)


            ' The outer With targets this list, so the .Add near the end adds to lista and not to
            ' r0140.
            Dim lista As New List(Of REGISTRO_0140)
            With lista


                Dim r0140 As New REGISTRO_0140
                With r0140

                    ' y = 0 gives "MATRIZ"; any other value, such as 1 or -1, gives "FILIAL".
                    .COD_EST = If(y = 0, "MATRIZ", "FILIAL")
                    ' NOME is passed through ExtencaoSolar.Left with 60. CNPJ, IE and COD_MUN are
                    ' passed through PegaNUmerodeumaString, while UF and IM are only trimmed.
                    .NOME = RTrim(LTrim(ExtencaoSolar.Left(Me.DadosEmpresaLogada.NEmpr.Trim, 60)))
                    .CNPJ = RTrim(LTrim(ExtencaoSolar.PegaNUmerodeumaString(Me.DadosEmpresaLogada.CGC.Trim)))
                    .UF = RTrim(LTrim(Me.DadosEmpresaLogada.UF.Trim))
                    .IE = RTrim(LTrim(ExtencaoSolar.PegaNUmerodeumaString(Me.DadosEmpresaLogada.IE.Trim)))
                    .COD_MUN = RTrim(LTrim(ExtencaoSolar.PegaNUmerodeumaString(Me.DadosEmpresaLogada.CCid.Trim)))
                    .IM = RTrim(LTrim(Me.DadosEmpresaLogada.IM.Trim))
                    .SUFRAMA = ""

                    Dim dtfiltradoStatus As String = "" 'TEMP E para dados que não vieram da nota SC

                    ' Participantes refers to r0140's own REG_0150 list, so each Add fills the
                    ' record directly. If REG_0150 is Nothing, the first Add throws and control
                    ' goes to the Catch.
                    Dim Participantes As List(Of REGISTRO_0150) = .REG_0150

                    For Each dr As DataRow In dtSaidas.Rows
                        Dim tiponota As String = dr("Tipo").ToString
                        Dim numdoc As String = dr("Doc").ToString


                        ' Any STATUS that contains "CANCEL" is skipped, including exact matches
                        ' and longer values such as "CANCELADA".
                        If dr("STATUS").ToString = "CANCEL" OrElse dr("STATUS").ToString.Contains("CANCEL") Then
                            Continue For
                        End If
                        ' Rows whose Tipo is DEVOL, TRANSF or DIVERSO produce no participant.
                        If tiponota = "DEVOL" OrElse tiponota = "TRANSF" OrElse tiponota = "DIVERSO" Then
                            Continue For
                        End If

                        Dim cclifor As String = dr("CClifor").ToString
                        Dim cpf As String = ""
                        Dim cnpj As String = ""
                        Dim comcod As String = ""

                        ' The client code is concatenated without quotes, so the filter compares
                        ' numerically. For example, CClifor "123" gives "CCLIFOR = 123". The
                        ' filter stays on dvPessoas after the loop.
                        filtroOut = "CCLIFOR = " & cclifor
                        dvPessoas.RowFilter = filtroOut

                        If dvPessoas.Count > 0 Then
                            ' The code is recorded before the document checks below. A client
                            ' whose CPF/CGC is missing or fails validation is therefore skipped
                            ' now and also in the dtSaidasS loop, and is not retried.
                            If Not Participantes0150.Contains(cclifor) Then
                                Participantes0150.Add(cclifor)
                            Else
                                Continue For
                            End If

                            ' Only the first matching person row is used. A blank column gives "",
                            ' and any other value is passed through PegaNUmerodeumaString.
                            cpf = If(Not String.IsNullOrEmpty(dvPessoas.Item(0).Row("CPF").ToString), ExtencaoSolar.PegaNUmerodeumaString(dvPessoas.Item(0).Row("CPF").ToString), "")
                            cnpj = If(Not String.IsNullOrEmpty(dvPessoas.Item(0).Row("CGC").ToString), ExtencaoSolar.PegaNUmerodeumaString(dvPessoas.Item(0).Row("CGC").ToString), "")

                            ' A person with neither document gets no REGISTRO_0150.
                            If cpf.Trim = "" AndAlso cnpj.Trim = "" Then
                                Continue For
                            End If

                            ' Both documents are checked when both are present. For example, a
                            ' valid CGC together with an invalid CPF still skips the person.
                            If cpf.Trim <> "" Then
                                If Not ExtencaoSolar.validaCPF(cpf.Trim) Then
                                    Continue For
                                End If
                            End If
                            If cnpj.Trim <> "" Then
                                If Not ExtencaoSolar.ValidaCNPJ(cnpj.Trim) Then
                                    Continue For
                                End If
                            End If

                            Dim cpfcnpj As String = cpf & cnpj

                            If dtfiltradoStatus.Trim.ToUpper.Contains("CANCEL") Then
                                Continue For
                            Else

                                Dim r0150 As New REGISTRO_0150
                                With r0150
                                    ' COD_PART is "CLI" followed by the CCLifor value passed
                                    ' through ZeroFill with width 5. This format must stay
                                    ' consistent with whatever other records refer to participants
                                    ' by COD_PART.
                                    .COD_PART = "CLI" & ExtencaoSolar.ZeroFill(dvPessoas.Item(0).Row("CCLifor").ToString, 5)
                                    .NOME = LTrim(ExtencaoSolar.Left(RTrim(dvPessoas.Item(0).Row("NCLifor").ToString.Trim), 100))
                                    .COD_PAIS = 1058
                                    ' When both documents exist, CNPJ is kept and CPF is written
                                    ' as "". CPF is filled only for people without a CGC.
                                    If cnpj <> "" Then
                                        .CNPJ = cnpj
                                    Else
                                        .CNPJ = ""
                                    End If

                                    If .CNPJ = "" And cpf <> "" Then
                                        .CPF = cpf
                                    Else
                                        .CPF = ""
                                    End If

                                    If Not IsDBNull(dvPessoas.Item(0).Row("IE").ToString) Then
                                        .IE = LTrim(RTrim(ExtencaoSolar.PegaNUmerodeumaString(dvPessoas.Item(0).Row("IE").ToString)))

                                    End If
                                    ' COD_MUN is taken as stored in the NCID column, trimmed but
                                    ' not passed through PegaNUmerodeumaString as the company's
                                    ' is.
                                    .COD_MUN = LTrim(RTrim(dvPessoas.Item(0).Row("NCID").ToString.Trim))

                                    .SUFRAMA = ""

                                    ' NUM and COMPL are always empty. The address text is passed
                                    ' through ExtencaoSolar.Left with 100 and the district with
                                    ' 60.
                                    .ENDE = LTrim(ExtencaoSolar.Left(RTrim(dvPessoas.Item(0).Row("END").ToString.Trim), 100))
                                    .NUM = ""
                                    .COMPL = ""
                                    .BAIRRO = LTrim(ExtencaoSolar.Left(RTrim(dvPessoas.Item(0).Row("Bair").ToString.Trim), 60))

                                End With

                                Participantes.Add(r0150)

                            End If


                        End If
                    Next
                    ' Setting the local to Nothing only drops this reference; the participants
                    ' stay in r0140.REG_0150.
                    Participantes = Nothing
                    'terminando dtsaidas
                    'iniciando dtsaidasS
                    Dim ParticipantesS As List(Of REGISTRO_0150) = .REG_0150

                    ' Same rules as the dtSaidas loop, applied to dtSaidasS, with the shared
                    ' Participantes0150 list preventing duplicates across both tables.
                    For Each dr As DataRow In dtSaidasS.Rows
                        Dim tiponota As String = dr("Tipo").ToString
                        Dim numdoc As String = dr("Doc").ToString


                        If dr("STATUS").ToString = "CANCEL" OrElse dr("STATUS").ToString.Contains("CANCEL") Then
                            Continue For
                        End If
                        If tiponota = "DEVOL" OrElse tiponota = "TRANSF" OrElse tiponota = "DIVERSO" Then
                            Continue For
                        End If

                        Dim cclifor As String = dr("CClifor").ToString
                        Dim cpf As String = ""
                        Dim cnpj As String = ""
                        Dim comcod As String = ""

                        filtroOut = "CCLIFOR = " & cclifor
                        dvPessoas.RowFilter = filtroOut

                        If dvPessoas.Count > 0 Then
                            If Not Participantes0150.Contains(cclifor) Then
                                Participantes0150.Add(cclifor)
                            Else
                                Continue For
                            End If

                            cpf = If(Not String.IsNullOrEmpty(dvPessoas.Item(0).Row("CPF").ToString), ExtencaoSolar.PegaNUmerodeumaString(dvPessoas.Item(0).Row("CPF").ToString), "")
                            cnpj = If(Not String.IsNullOrEmpty(dvPessoas.Item(0).Row("CGC").ToString), ExtencaoSolar.PegaNUmerodeumaString(dvPessoas.Item(0).Row("CGC").ToString), "")

                            If cpf.Trim = "" AndAlso cnpj.Trim = "" Then
                                Continue For
                            End If

                            If cpf.Trim <> "" Then
                                If Not ExtencaoSolar.validaCPF(cpf.Trim) Then
                                    Continue For
                                End If
                            End If
                            If cnpj.Trim <> "" Then
                                If Not ExtencaoSolar.ValidaCNPJ(cnpj.Trim) Then
                                    Continue For
                                End If
                            End If

                            Dim cpfcnpj As String = cpf & cnpj

                            If dtfiltradoStatus.Trim.ToUpper.Contains("CANCEL") Then
                                Continue For
                            Else

                                Dim r0150 As New REGISTRO_0150
                                With r0150
                                    .COD_PART = "CLI" & ExtencaoSolar.ZeroFill(dvPessoas.Item(0).Row("CCLifor").ToString, 5)
                                    .NOME = LTrim(ExtencaoSolar.Left(RTrim(dvPessoas.Item(0).Row("NCLifor").ToString.Trim), 100))
                                    .COD_PAIS = 1058
                                    If cnpj <> "" Then
                                        .CNPJ = cnpj
                                    Else
                                        .CNPJ = ""
                                    End If

                                    If .CNPJ = "" And cpf <> "" Then
                                        .CPF = cpf
                                    Else
                                        .CPF = ""
                                    End If

                                    If Not IsDBNull(dvPessoas.Item(0).Row("IE").ToString) Then
                                        .IE = LTrim(RTrim(ExtencaoSolar.PegaNUmerodeumaString(dvPessoas.Item(0).Row("IE").ToString)))

                                    End If
                                    .COD_MUN = LTrim(RTrim(dvPessoas.Item(0).Row("NCID").ToString.Trim))

                                    .SUFRAMA = ""

                                    .ENDE = LTrim(ExtencaoSolar.Left(RTrim(dvPessoas.Item(0).Row("END").ToString.Trim), 100))
                                    .NUM = ""
                                    .COMPL = ""
                                    .BAIRRO = LTrim(ExtencaoSolar.Left(RTrim(dvPessoas.Item(0).Row("Bair").ToString.Trim), 60))

                                End With

                                ParticipantesS.Add(r0150)

                            End If


                        End If
                    Next
                    ParticipantesS = Nothing

                    'terminando dtsaidasS
                    Dim Unidades As List(Of REGISTRO_0190) = .REG_0190

                    ' A product row counts only if its DOC and CCLIFOR match a row in dvSaidas or,
                    ' failing that, in dvSaidasS.
                    For Each dr As DataRow In dtProdutosESV.Rows

                        Dim unid As String = dr.Item("UN").ToString.ToUpper

                        ' Val turns the client code into a number. For example, DOC "  A1 " and
                        ' CCLIFOR "007" give "DOC = 'A1' and CCLIFOR = 7".
                        filtroOut = "DOC = '" & dr.Item("DOC").ToString.Trim & "' and CCLIFOR = " & Val(dr.Item("CCLIFOR").ToString.Trim)


                        dvSaidas.RowFilter = filtroOut
                        ' dvSaidasS is consulted only when dvSaidas has no match. With no match in
                        ' either view, the row is skipped, and dvSaidas keeps this filter until
                        ' the next row sets it.
                        If dvSaidas.Count = 0 Then
                            filtroOut = "DOC = '" & dr.Item("DOC").ToString.Trim & "' and CCLIFOR = " & Val(dr.Item("CCLIFOR").ToString.Trim)
                            dvSaidasS.RowFilter = filtroOut
                            If dvSaidasS.Count = 0 Then
                                dvSaidasS.RowFilter = ""
                                Continue For
                            End If
                        End If
                        ' Both filters are cleared once a match is found, so later code sees the
                        ' full views.
                        dvSaidas.RowFilter = ""
                        dvSaidasS.RowFilter = ""
                        ' Unlike the sales loops, an empty STATUS also excludes the row here.
                        If dr("STATUS").ToString <> "CANCEL" AndAlso dr("STATUS").ToString <> "" AndAlso Not dr("STATUS").ToString.Contains("CANCEL") Then
                            If Not Unidades0190.Contains(unid) Then
                                ' This check comes after the Contains test but before Add. A unit
                                ' seen first on a Devol, Transf or Diverso row is not recorded and
                                ' can still be added by a later ordinary row.
                                If CBool(dr("Devol")) OrElse CBool(dr("Transf")) OrElse CBool(dr("Diverso")) Then
                                    Continue For
                                End If
                                Unidades0190.Add(unid)

                                Dim r0190 As New REGISTRO_0190
                                With r0190

                                    ' UNID is the trimmed original text, while the key is the
                                    ' untrimmed uppercase text. For example, "UN" gives UNID "UN"
                                    ' and DESCR "DUN".
                                    .UNID = LTrim(RTrim(dr.Item("UN").ToString))
                                    .DESCR = "D" & LTrim(RTrim(dr.Item("UN").ToString))

                                End With
                                Unidades.Add(r0190)
                            End If

                        End If
                    Next
                    ' Only the local reference is dropped; the units remain in r0140.REG_0190.
                    Unidades = Nothing

                    Dim lista0200 As List(Of REGISTRO_0200) = .REG_0200
                    ' Same document matching and status rules as the unit loop, so an item and its
                    ' unit are accepted or rejected by the same row conditions.
                    For Each dr As DataRow In dtProdutosESV.Rows
                        Dim cprod As String = ExtencaoSolar.ZeroFill(dr.Item("CProd").ToString, 5)
                        filtroOut = "DOC = '" & dr.Item("DOC").ToString.Trim & "' and CCLIFOR = " & Val(dr.Item("CCLIFOR").ToString.Trim)


                        dvSaidas.RowFilter = filtroOut
                        If dvSaidas.Count = 0 Then
                            filtroOut = "DOC = '" & dr.Item("DOC").ToString.Trim & "' and CCLIFOR = " & Val(dr.Item("CCLIFOR").ToString.Trim)
                            dvSaidasS.RowFilter = filtroOut
                            If dvSaidasS.Count = 0 Then
                                dvSaidasS.RowFilter = ""
                                Continue For
                            End If
                        End If
                        dvSaidas.RowFilter = ""
                        dvSaidasS.RowFilter = ""
                        If dr("STATUS").ToString <> "CANCEL" AndAlso dr("STATUS").ToString <> "" AndAlso Not dr("STATUS").ToString.Contains("CANCEL") Then
                            If Not Produtos0200.Contains(cprod) Then

                                ' As with units, an item first seen on a Devol, Transf or Diverso
                                ' row is left unrecorded and can be added from a later qualifying
                                ' row.
                                If CBool(dr("Devol")) OrElse CBool(dr("Transf")) OrElse CBool(dr("Diverso")) Then
                                    Continue For
                                End If
                                Produtos0200.Add(cprod)

                                Dim r0200end As New REGISTRO_0200
                                With r0200end

                                    .COD_ITEM = ExtencaoSolar.ZeroFill(dr("Cprod").ToString, 5)

                                    ' The description joins the trimmed Ref and NProd with one
                                    ' space before PreparaStringNFe. A blank Ref leaves a leading
                                    ' space going into that call.
                                    .DESCR_ITEM = ExtencaoSolar.PreparaStringNFe(LTrim(RTrim(dr("Ref").ToString)) & " " & LTrim(RTrim(dr("NProd").ToString)), False, False)

                                    .COD_BARRA = ""

                                    .COD_ANT_ITEM = ""
                                    ' UNID_INV takes UN untrimmed, while REGISTRO_0190 stores the
                                    ' trimmed value.
                                    .UNID_INV = dr("UN").ToString
                                    Dim num As Byte = 0
                                    ' TPMERC "M" casts 0 and "S" casts 9 to T_TIPO_ITEM. Any other
                                    ' value leaves TIPO_ITEM as this code does not set it.
                                    If Trim(dr("TPMERC").ToString) = "M" Then
                                        num = 0
                                        .TIPO_ITEM = CType(num, T_TIPO_ITEM)
                                    ElseIf Trim(dr("TPMERC").ToString) = "S" Then
                                        num = 9
                                        .TIPO_ITEM = CType(num, T_TIPO_ITEM)
                                    End If

                                    Dim NCM As String = LTrim(RTrim(dr("NCM").ToString.Trim))

                                    ' Service items get COD_GEN "00" and an all-zero COD_NCM.
                                    ' Other items take the trimmed NCM column, and COD_GEN is not
                                    ' set for them.
                                    If .TIPO_ITEM = T_TIPO_ITEM.Serviços Then
                                        .COD_GEN = "00"
                                        .COD_NCM = "00000000"

                                    Else
                                        .COD_NCM = NCM
                                    End If
                                    .COD_LST = 0

                                    ' The filter string is fixed, so every item reads the same row
                                    ' of dv.
                                    filtro = "CHAVE = 211"
                                    dv.RowFilter = filtro
                                    ' Only Mercadoria_para_Revenda items receive ALIQ_ICMS: the
                                    ' Dados text converted with CDbl when dv has a row, otherwise
                                    ' 0. Other item types keep ALIQ_ICMS as this code does not set
                                    ' it. A Dados value that CDbl cannot convert throws and ends
                                    ' in the Catch.
                                    If dv.Count > 0 Then
                                        If .TIPO_ITEM = T_TIPO_ITEM.Mercadoria_para_Revenda Then
                                            .ALIQ_ICMS = CDbl(dv.Item(0).Row("Dados").ToString)
                                        End If

                                    Else
                                        If .TIPO_ITEM = T_TIPO_ITEM.Mercadoria_para_Revenda Then
                                            .ALIQ_ICMS = 0
                                        End If

                                    End If

                                End With
                                lista0200.Add(r0200end)
                            End If
                        End If
                    Next

                End With
                ' The single REGISTRO_0140 is added only after all three child lists are filled.
                .Add(r0140)
            End With
            Return lista
        Catch ex As Exception
            ' Any exception, including failed conversions or a missing column, is shown in a modal
            ' MetroMessageBox with the exception's message, and the caller receives Nothing.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Function
#End Region


End Class

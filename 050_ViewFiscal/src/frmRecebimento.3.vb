' Keeps the receipt form's installment grid dgParcelas consistent with the chosen installment plan
' and the total to receive. ChamaFormPesquisaParcela lets the user pick a plan, and RelacaoParcela
' loads it into txtCParc, txtJuros and txtNParc. Totaliza_Parcela, Acerta_Data and Acerta_Dias
' then recompute amounts, due dates, day counts and installment numbers after a row changes. Every
' routine except ChamaFormPesquisaParcela returns at once while CheckBox3 is checked, which leaves
' the grid to manual editing. They share the grid, the emission date in mskDEmis, txtTotal and the
' plan alias in valorAlias. Each fills txtAVista and txtAPrazo, and counts the first row as paid
' up front when its Dias is 0.
Imports Solar.Core
Imports Solar.Extencao
Imports Solar.Extencao.ExtencaoSolar
Imports Cadastro.BLL
Imports Loguin.Entidades
Imports Key.Entidades

Partial Public Class frmRecebimento
  Inherits System.Windows.Forms.Form

#Region "CARRREGA FRM"


  ' Parametros recebido para o form

#End Region

#Region "PRIVADOS"


#End Region

#Region "PROCEDURES"

  ''' <summary>[SIM]
  ''' [Realiza os calculos das parcelas geradas.]
  ''' </summary>
  ''' <param name=""><c>(OPCIONAL)</c>Recebe a linha da parcela que será inserida no grid.</param>
  ''' <remarks>
  '''   Esta rootina Serve para realizar o calculo do valor total das parcelas quando utilizando a forma de pagamento automatica.
  ''' </remarks>
  Public Sub Totaliza_Parcela(Optional ByVal intLinha As Integer = 0)
    ' Se o Checkbox da edição de parcela não estiver marcado continuar calculando as parcelas se marcar Não calcula.
    If CheckBox3.Checked = True Then
      Exit Sub
    End If

    Dim Edicao As Boolean = False
    Dim Total As Double = 0
    Dim intLinhas As Integer = 0

    ' The amount to pay is copied from txtTotal before the empty-grid check, so the label is
    ' refreshed even when no installments exist yet.
    Me.lblTApagar.Text = Me.txtTotal.Text

    ' An empty Documento in the first row means no installments have been generated, so nothing is
    ' redistributed.
    If dgParcelas.Rows(0).Cells("Documento").Value.ToString = "" Then
      Exit Sub
    End If

    Dim s As Integer
    ' Sums the Valor column from the top until the first row whose value is not positive.
    ' intLinhas ends as the count of those leading rows, and the running total is rounded to two
    ' decimals at each step.
    For s = 0 To (dgParcelas.RowCount - 1)
      If isNumero(dgParcelas.Rows(s).Cells("Valor").Value.ToString) > 0 Then
        Total = FormatNumber(Total + isNumero(dgParcelas.Rows(s).Cells("Valor").Value.ToString), 2)
        intLinhas = intLinhas + 1
      Else
        s = 0
        Exit For
      End If
    Next

    Dim intDif As Integer

    intDif = 0
    If Total > isNumero(Me.txtTotal.Text.Trim) Then
      intDif = (Total - isNumero(Me.txtTotal.Text.Trim))
    ElseIf Total < isNumero(Me.txtTotal.Text.Trim) Then
      intDif = (isNumero(Me.txtTotal.Text.Trim) - Total)
    End If

    Dim ValorAtualizado As Double
    Dim ValorAtualizadoParc As Double, ValorAtualizadoParc2 As Double
    Dim ValorAtualParc As Double

    If Not Edicao Then
      ValorAtualizadoParc = 0
      ValorAtualizado = 0
      Dim ValorAReceber As Double
      Dim i As Integer = 0
      Dim j As Integer
      ' Adds up the rows from 0 through intLinha, which stay as they are. When the loop ends, i
      ' holds intLinha + 1, so the loops below start at the first row after them.
      For i = 0 To intLinha
        ValorAtualizadoParc = ValorAtualizadoParc + isNumero(dgParcelas.Rows(i).Cells("Valor").Value.ToString)
        ValorAtualizado = ValorAtualizado + ValorAtualizadoParc
      Next
      For j = i To (dgParcelas.RowCount - 1)
        If dgParcelas.Rows(j).Cells("Documento").Value.ToString <> "" Then
          ValorAtualParc = ValorAtualParc + isNumero(dgParcelas.Rows(j).Cells("Valor").Value.ToString)
        Else
          Exit For
        End If

      Next
      ' Whatever the kept rows do not cover is spread over the later rows. For example, a total of
      ' 100 with 30 kept leaves 70.
      ValorAReceber = isNumero(Me.txtTotal.Text.Trim) - ValorAtualizadoParc
      For j = i To (dgParcelas.RowCount - 1)
        If dgParcelas.Rows(j).Cells("Documento").Value.ToString <> "" Then
          ' Each later row with a Documento receives the remainder divided by txtNParc minus
          ' intLinha, rounded to two decimals. The loop stops at the first row without a
          ' Documento.
          dgParcelas.Rows(j).Cells("Valor").Value = FormatNumber((ValorAReceber / (Val(Me.txtNParc.Text) - (i - 1))), 2)
          ValorAtualizadoParc = ValorAtualizadoParc + isNumero(dgParcelas.Rows(j).Cells("Valor").Value.ToString)
        Else
          Exit For
        End If
      Next

      ' Re-sums the leading rows counted in the first loop, now holding their rewritten values.
      For y As Integer = 0 To (intLinhas - 1)
        ValorAtualizadoParc2 = (FormatNumber(ValorAtualizadoParc2 + isNumero(dgParcelas.Rows(y).Cells("Valor").Value.ToString), 2))
      Next

      ' Shows the allocated sum minus the total: positive means the rows exceed the total,
      ' negative means part is still unassigned.
      Me.lblALancar.Text = FormatNumber(ValorAtualizadoParc2 - isNumero(Me.txtTotal.Text.Trim.ToString), 2)

      ' A first row due in 0 days counts as a down payment. For example, with a total of 100 and a
      ' first row of 30, the cash field gets 30 and the term field gets 70.
      If Val(dgParcelas.Rows(0).Cells("Dias").Value) = 0 Then
        Me.txtAVista.Text = FormatNumber(isNumero(dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
        Me.txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text) - isNumero(dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
      Else
        ' With no down payment, the whole amount goes to the term field. The literal uses the
        ' comma decimal format the other amounts are shown in.
        Me.txtAVista.Text = "0,00"
        Me.txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text))
      End If

      ' Takes the term amount minus what the total leaves after the down payment. In the example
      ' above this gives 70 - (100 - 30) = 0.
      Me.txtAcres.Text = FormatNumber(isNumero(Me.txtAPrazo.Text) - (isNumero(Me.txtTotal.Text.Trim) - isNumero(Me.txtAVista.Text)), 2)

    Else
      For i As Integer = 0 To (intLinhas - 1)
        ValorAtualizadoParc2 = (FormatNumber(ValorAtualizadoParc2 + isNumero(dgParcelas.Rows(i).Cells("Valor").Value.ToString), 2))
      Next

      If Val(dgParcelas.Rows(0).Cells("Dias").Value) = 0 Then
        Me.txtAVista.Text = FormatNumber(isNumero(dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
        Me.txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text) - isNumero(dgParcelas.Rows(0).Cells("Valor").Value.ToString), 2)
      Else
        Me.txtAVista.Text = "0,00"
        Me.txtAPrazo.Text = FormatNumber(isNumero(Me.lblTApagar.Text), 2)
      End If

      Me.lblALancar.Text = FormatNumber((0), 2)
    End If
  End Sub

  Public Sub ChamaFormPesquisaParcela()
    Try
      ' The wait indicator stays up while the search form is built and handed configuration, user
      ' and company data. It is closed before the modal dialog opens.
      Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
      oFormParcelamento = New Cadastros.frmConsultaFormasDeParcelamento
      oFormParcelamento.dtConfigGeral = dtConfigGeral
      oFormParcelamento.usuario = usuario
      oFormParcelamento.DadosEmpresaLogada = DadosEmpresaLogada
      Wait.BLL.Wait.Close()

      oFormParcelamento.ShowDialog()

      ' The chosen plan id is read from a shared member of the search form class after the dialog
      ' closes. Val turns an empty or non-numeric id into 0, which skips loading.
      If Val(Cadastros.frmConsultaFormasDeParcelamento._sIDFpg) > 0 Then
        RelacaoParcela(Cadastros.frmConsultaFormasDeParcelamento._sIDFpg)
      End If
      Me.txtCParc.SelectAll()
      Me.txtCParc.Focus()

    Catch ex As Exception
      frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
      frmModalGlobal.ShowDialog()

    Finally
      ' Closes the wait indicator again, in case an exception was thrown before the first close.
      Wait.BLL.Wait.Close()
    End Try
  End Sub

  ''' <summary>[SIM]
  ''' [Rotina que Chama as Parcelas Cadastradas.]
  ''' </summary>
  ''' <param name=""><c>(SIM)</c> Código da relação de parcelas. Caso esteja vazio ele pecisará de um Pesquisar Parcela Já cadastrada.Id da Fpg.</param>
  ''' <remarks>
  '''   Esta procedure é para prencher as parcelas de pagamento conforme o cadstro.
  ''' </remarks>
  ''' <example>[NÃO]Exemplo não aplicavel.<example>
  Public Sub RelacaoParcela(Optional ByVal CParc As Integer = 0)
    ' While CheckBox3 is checked the grid is under manual editing, so no plan is loaded.
    If CheckBox3.Checked = True Then
      Exit Sub
    End If

    Try
      _ObterFormaDeParcelamento = New ObterFormasDeParcelamentoBo
      ' Looks up the plan by id, with both other filters left empty.
      dtFormadeParcelamento = _ObterFormaDeParcelamento.ObterFormasDeParcelamento(CParc, "", "")

      If (dtFormadeParcelamento Is Nothing) Then
        ' A missing table is raised as its own exception type so the catch below can show a
        ' specific message instead of the raw error.
        Throw New ObterFormasDeParcelamentoExceptions()
      End If

      If dtFormadeParcelamento.Rows.Count > 0 Then

        ' Shows the id padded to five digits, two spaces, then the plan's Dados text.
        Me.txtCParc.Text = ZeroFill(dtFormadeParcelamento.Rows(0).Item("ID").ToString, 5) & "  " & dtFormadeParcelamento.Rows(0).Item("Dados").ToString
        valorDias = dtFormadeParcelamento.Rows(0).Item("Valor").ToString
        valorAlias = dtFormadeParcelamento.Rows(0).Item("Alias").ToString

        ' The interest rate comes from the last four characters of the alias only when txtJuros is
        ' locked against typing; otherwise interest is zero.
        If Me.txtJuros.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado Then
          Me.txtJuros.Text = FormatNumber(ExtencaoSolar.Right(valorAlias, 4), 2)
        Else
          Me.txtJuros.Text = FormatNumber(0, 2)
        End If

        ' The number of installments is Val of the first two alias characters, so a non-numeric
        ' start gives 0.
        Me.txtNParc.Text = Val(ExtencaoSolar.Left(valorAlias, 2))


      Else
        ' A plan id that matches no rows clears the form fields.
        LimpaCampos()
      End If

    Catch op As ObterFormasDeParcelamentoExceptions

      frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Formas de Parcelamento.",
                                               "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf &
                                               "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
      frmModalGlobal.ShowDialog()

    Catch ex As Exception
      frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
      frmModalGlobal.ShowDialog()

    Finally
      ' Drops the business object and forces a garbage collection whether or not the lookup
      ' failed.
      _ObterFormaDeParcelamento = Nothing
      GC.Collect()

    End Try
  End Sub

  ''' <summary>[SIM]
  ''' [Rotinas que acerta a data das demais parcelas.]
  ''' </summary>
  ''' <param name=""><c>(SIM)</c> Linha de parcela.</param>
  ''' <remarks>
  '''   Esta rotina soma os dias das parcelas retroativa. Incrementando os mesmos pela data da proxima linha.
  ''' </remarks>
  Private Sub Acerta_Data(ByVal linha As Integer)
    If CheckBox3.Checked = True Then
      Exit Sub
    End If

    Dim Linhas As Integer
    ' The count comes from txtNParc when it holds a positive number; otherwise it comes from the
    ' first two characters of the loaded alias.
    If Val(Me.txtNParc.Text) > 0 Then
      Linhas = Val(Me.txtNParc.Text.Trim)
    Else
      Linhas = Val(ExtencaoSolar.Left(valorAlias, 2))
    End If

    ' Chains due dates after the changed row: each row is set to the previous row's date plus
    ' txtDias days, giving D, D+30, D+60 for an interval of 30. A row is skipped when the row
    ' before it holds no valid date.
    For i As Integer = (linha + 1) To (Linhas - 1)
      If IsDate(dgParcelas.Rows(i - 1).Cells("Vencimento").Value) Then
        dgParcelas.Rows(i).Cells("Vencimento").Value = (DateAdd("d", Val(Me.txtDias.Text.Trim), dgParcelas.Rows(i - 1).Cells("Vencimento").Value))
      End If
    Next

    ' Recomputes Dias for every row after the first as the days from the emission date to its due
    ' date.
    For x As Integer = 1 To (Linhas - 1)
      If IsDate(dgParcelas.Rows(x).Cells("Vencimento").Value) Then
        dgParcelas.Rows(x).Cells("Dias").Value = (DateDiff("d", Me.mskDEmis.Text, dgParcelas.Rows(x).Cells("Vencimento").Value))
      End If
    Next

    ' The changed row's Dias is refreshed too, which also covers row 0 when it is the row edited.
    If linha <= Linhas Then
      If IsDate(dgParcelas.Rows(linha).Cells("Vencimento").Value) Then
        dgParcelas.Rows(linha).Cells("Dias").Value = (DateDiff("d", Me.mskDEmis.Text, dgParcelas.Rows(linha).Cells("Vencimento").Value))
      End If
    End If


    If Val(dgParcelas.Rows(0).Cells("Dias").Value) = 0 Then
      Me.txtAVista.Text = FormatNumber((dgParcelas.Rows(0).Cells("Valor").Value), 2)
      Me.txtAPrazo.Text = FormatNumber((isNumero(Me.lblTApagar.Text) - isNumero(dgParcelas.Rows(0).Cells("Valor").Value.ToString)), 2)
    Else
      Me.txtAVista.Text = "0,00"
      ' With no down payment, the term field gets the whole amount in the Standard format. A
      ' non-numeric label becomes 0.
      Me.txtAPrazo.Text = Format(CDbl(If(IsNumeric(Me.lblTApagar.Text) = True, isNumero(Me.lblTApagar.Text), 0)), "Standard")
    End If

  End Sub

  ''' <summary>[SIM]
  ''' [Rotinas que acerta os dias máximos as demais parcelas.]
  ''' </summary>
  ''' <param name=""><c>(SIM)</c> Linha de parcela.</param>
  Private Sub Acerta_Dias(ByVal linha As Integer)
    If CheckBox3.Checked = True Then
      Exit Sub
    End If

    Dim intDocumento As Integer = 0
    With dgParcelas
      ' A row with zero or negative days is taken as the immediate payment: it receives the
      ' document number and installment number 0.
      If Val(dgParcelas.Rows(linha).Cells("Dias").Value.ToString) <= 0 Then
        .Rows(linha).Cells("Documento").Value = Me.txtDoc.Text.Trim
        .Rows(linha).Cells("Parcela").Value = 0

        ' The test looks at the changed row's Documento, which was just set from txtDoc. So when
        ' txtDoc is not blank, every later row x is numbered x; otherwise the loop stops at once.
        For x As Integer = 0 To (.RowCount - 1)
          If .Rows(linha).Cells("Documento").Value.ToString.Trim <> "" Then
            If x >= 1 Then

              .Rows(x).Cells("Parcela").Value = Trim(Me.txtDoc.Text)
              .Rows(x).Cells("Parcela").Value = x
            End If
          Else
            Exit For
          End If
        Next
      End If
      ' Runs for every row passed in: the due date becomes the emission date plus the row's Dias,
      ' so zero days gives the emission date itself.
      .Rows(linha).Cells("Vencimento").Value = DateAdd("d", Val(.Rows(linha).Cells("Dias").Value), Me.mskDEmis.Text.Trim)
    End With

  End Sub

#End Region

End Class

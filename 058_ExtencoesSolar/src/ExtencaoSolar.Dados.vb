Imports System.Reflection
Imports System.Runtime.CompilerServices

Namespace Solar.Extencao

    ' Tables: the rows of a grid as a DataTable, views, duplicates, and lists of entities as tables.
    Partial Public Module ExtencaoSolar

        ''' <summary>
        ''' The rows of a grid as a new DataTable: one column per grid column, named by the column's
        ''' Name, of the column's value type where the grid knows it and of String otherwise; one
        ''' row per grid row (the new-row line at the end is left out). A value that the column's
        ''' type cannot take becomes DBNull.
        ''' </summary>
        <Extension()>
        Public Function GetDataTableFromDataGridView(ByVal grid As DataGridView) As DataTable
            Dim tabela As New DataTable
            If grid Is Nothing Then Return tabela
            For Each coluna As DataGridViewColumn In grid.Columns
                Dim nome As String = If(coluna.Name <> "", coluna.Name, If(coluna.DataPropertyName <> "", coluna.DataPropertyName, coluna.HeaderText))
                If tabela.Columns.Contains(nome) Then nome &= "_" & coluna.Index
                Dim tipo As Type = coluna.ValueType
                If tipo Is Nothing OrElse tipo Is GetType(Object) Then tipo = GetType(String)
                tipo = If(Nullable.GetUnderlyingType(tipo), tipo)
                tabela.Columns.Add(nome, tipo)
            Next
            For Each linha As DataGridViewRow In grid.Rows
                If linha.IsNewRow Then Continue For
                Dim registro As DataRow = tabela.NewRow()
                For i As Integer = 0 To grid.Columns.Count - 1
                    Dim valor As Object = linha.Cells(i).Value
                    If valor Is Nothing OrElse valor Is DBNull.Value Then
                        registro(i) = DBNull.Value
                    ElseIf tabela.Columns(i).DataType Is GetType(String) Then
                        registro(i) = valor.ToString
                    Else
                        Try
                            registro(i) = Convert.ChangeType(valor, tabela.Columns(i).DataType)
                        Catch ex As Exception
                            registro(i) = DBNull.Value
                        End Try
                    End If
                Next
                tabela.Rows.Add(registro)
            Next
            Return tabela
        End Function

        ''' <summary>A DataView over the table (New DataView(tabela)); Nothing gives Nothing.</summary>
        <Extension()>
        Public Function ConvertDataTableParaDataView(ByVal tabela As DataTable) As DataView
            If tabela Is Nothing Then Return Nothing
            Return New DataView(tabela)
        End Function

        ''' <summary>
        ''' Removes from the table, in place, every row whose <paramref name="coluna"/> repeats the
        ''' value of an earlier row, and returns the same table.
        ''' </summary>
        <Extension()>
        Public Function RemoveDuplicateRows(ByVal tabela As DataTable, ByVal coluna As String) As DataTable
            If tabela Is Nothing Then Return Nothing
            Dim vistos As New HashSet(Of String)
            Dim repetidas As New List(Of DataRow)
            For Each linha As DataRow In tabela.Rows
                If linha.RowState = DataRowState.Deleted Then Continue For
                If Not vistos.Add(linha(coluna).ToString) Then repetidas.Add(linha)
            Next
            For Each linha As DataRow In repetidas
                tabela.Rows.Remove(linha)
            Next
            Return tabela
        End Function

        ''' <summary>
        ''' Removes from the table, in place, the rows that <paramref name="filtro"/> selects (a
        ''' DataTable.Select expression such as "CPROD = '00012'") and returns the same table.
        ''' </summary>
        <Extension()>
        Public Function DeletarLinhaDataTable(ByVal tabela As DataTable, ByVal filtro As String) As DataTable
            If tabela Is Nothing Then Return Nothing
            For Each linha As DataRow In tabela.Select(filtro)
                tabela.Rows.Remove(linha)
            Next
            Return tabela
        End Function

        ''' <summary>
        ''' A list of entities as a DataTable: one column per public readable property (a nullable
        ''' type as its inner type, Nothing as DBNull), one row per item.
        ''' </summary>
        <Extension()>
        Public Function CreateDataTable(Of T)(ByVal lista As IEnumerable(Of T)) As DataTable
            Dim tabela As New DataTable(GetType(T).Name)
            Dim propriedades = GetType(T).GetProperties(BindingFlags.Public Or BindingFlags.Instance) _
                               .Where(Function(p) p.CanRead AndAlso p.GetIndexParameters().Length = 0).ToList()
            For Each p As PropertyInfo In propriedades
                tabela.Columns.Add(p.Name, If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))
            Next
            If lista Is Nothing Then Return tabela
            For Each item As T In lista
                Dim registro As DataRow = tabela.NewRow()
                For Each p As PropertyInfo In propriedades
                    Dim valor As Object = p.GetValue(item, Nothing)
                    registro(p.Name) = If(valor, DBNull.Value)
                Next
                tabela.Rows.Add(registro)
            Next
            Return tabela
        End Function

        ''' <summary>The same as CreateDataTable, under the name that the boleto screens call.</summary>
        Public Function ConverterListParaDataTable(Of T)(ByVal lista As List(Of T)) As DataTable
            Return CreateDataTable(lista)
        End Function

    End Module

End Namespace

/*
 * Builds a DataSet describing one product's stock movements between two dates, read through the
 * shared Conexao connection. Two queries on ES_PRODUTO, left-joined to CLIFOR and COI, fetch exit
 * rows and entry rows; open-order rows from TMP_POS and TMP_DOS can be added, and all are combined
 * into a table named ES_PRODUTO. An optional INVENTARIO table follows, and a GRAFICO table of
 * monthly sums of entries, exits and open orders is always added last. Filters are built as string
 * fragments and concatenated into the SQL text; the command and adapter fields are recreated
 * during each call and disposed in finally.
 */
using System;
using System.Data;
using System.Data.OleDb;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Loguin.DAL;

namespace GENERIC.DAL
{
    public class ObterAnalisedoProdutoDao
    {

        /// <summary>
        /// Dt is the scratch table for each query and ends up as the ES_PRODUTO table inside the
        /// returned DataSet; each call assigns a fresh instance before filling it.
        /// </summary>
        private DataTable Dt;
        private OleDbCommand Command;
        private OleDbDataAdapter da;

        public ObterAnalisedoProdutoDao()
        {
            Command = new OleDbCommand();
           
            da = new OleDbDataAdapter();
        }
        
        /// <summary>
        /// dInicio and dTFim default to null but are read with .Value, so omitting either throws
        /// and reaches the caller as a plain Exception. fisico and fiscal do not turn filtering
        /// off: true keeps rows whose COI flag is TRUE, and false keeps those whose flag is FALSE.
        /// </summary>
        public DataSet ObterAnalisedoProduto(int cprod, bool entradas = true, bool saidas = true, bool inventario = true, bool fisico = true, bool fiscal = true, bool ordemaberta = true, bool inventarioparalelo = true, bool estoqueosA = false, DateTime? dInicio = default(DateTime?), DateTime? dTFim = default(DateTime?))
        {
            DataSet DS = new DataSet();
            try
            {
                DataTable dt = new DataTable();
                DataTable dt2 = new DataTable();
                string sql = "";

                Command = new OleDbCommand();
                Conexao.Conectar();
                Command.Connection = Conexao.connection;
                string DI = "";
                // Formatting to the short date and parsing back drops the time of day, so the
                // range compares whole days.
                DateTime DataI = Conversions.ToDate(Strings.FormatDateTime(dInicio.Value, DateFormat.ShortDate));
                string DT = "";
                DateTime DataFim = Conversions.ToDate(Strings.FormatDateTime(dTFim.Value, DateFormat.ShortDate));

                // Dates become #-delimited literals with the month first, as Access SQL reads
                // them; day 5 of month 3 is written 03/05 in the literal.
                DI = "#" + DataI.ToString("MM/dd/yyyy") + "#";
                DT = "#" + DataFim.ToString("MM/dd/yyyy") + "#";
              
                string cam1 = "";
                string cam2 = "";
                string cam3 = "";
                string cam4 = "";
                string cam5 = "";
                string cam6 = "";

                // cam1 restricts the ES_PRODUTO queries to the date range, the product, and any
                // status other than CANCEL; cprod is concatenated as its integer text.
                cam1 = " where DEmis Between " + DI + " and " + DT + " and CProd = " + Conversions.ToString(cprod) + " AND ES_PRODUTO.Status <> 'CANCEL' ";

                if (inventario == false)
                {
                    // Documents whose DOC starts with IV are excluded only when inventario is
                    // false; otherwise no DOC filter is added.
                    cam4 = " AND left(ES_PRODUTO.DOC,2) <> 'IV'";
                }
                // Because COI is left-joined, a filter on COI.FISICO or COI.FISCAL also drops
                // movement rows with no matching COI, since their flags are NULL.
                if (fisico == false)
                {
                    cam5 = " AND COI.FISICO = FALSE ";
                }
                else
                {
                    cam5 = " AND COI.FISICO = TRUE ";
                }
                if (fiscal == false)
                {
                    cam6 = " AND COI.FISCAL = FALSE ";
                }
                else
                {
                    cam6 = " AND COI.FISCAL = TRUE ";
                }

                // For the first query, cam3 always excludes entries, and cam2 picks exits when
                // saidas is true, or rows that are neither entry nor exit when it is false.
                cam3 = " AND ES_PRODUTO.Tipo<>'E' ";
                if (saidas == true)
                {
                    cam2 = " AND ES_PRODUTO.Tipo='S' ";
                }
                else
                {
                    cam2 = " AND ES_PRODUTO.Tipo<>'S' ";
                }

                string campos1 = "";
                string campos2 = "";
                string campos3 = "";
                string campos4 = "";


                if (Operators.CompareString(cam2, " AND ES_PRODUTO.Tipo='S' ", false) == 0 && Operators.CompareString(cam5, " AND COI.FISICO = TRUE ", false) == 0)
                {
                    campos1 = " iif(ES_PRODUTO.SFisico=0,ES_PRODUTO.Quant,ES_PRODUTO.SFisico) AS SFisico  ";
                }
                else
                {
                    campos1 = " ES_PRODUTO.SFisico  ";
                }
                if (Operators.CompareString(cam2, " AND ES_PRODUTO.Tipo='E' ", false) == 0 && Operators.CompareString(cam5, " AND COI.FISICO = TRUE ", false) == 0)
                {
                    campos2 = " iif(ES_PRODUTO.EFisico=0,ES_PRODUTO.Quant,ES_PRODUTO.EFisico) AS EFisico ";
                }
                else
                {
                    campos2 = " ES_PRODUTO.EFisico ";
                }

                if (Operators.CompareString(cam2, " AND ES_PRODUTO.Tipo='S' ", false) == 0 && Operators.CompareString(cam6, " AND COI.FISCAL = TRUE ", false) == 0)
                {
                    campos4 = " iif(ES_PRODUTO.SFiscal=0,ES_PRODUTO.Quant,ES_PRODUTO.SFiscal)  AS SFiscal";
                }
                else
                {
                    campos4 = " ES_PRODUTO.SFiscal  ";
                }

                if (Operators.CompareString(cam2, " AND ES_PRODUTO.Tipo='E' ", false) == 0 && Operators.CompareString(cam6, " AND COI.FISCAL = TRUE ", false) == 0)
                {
                    campos3 = " iif(ES_PRODUTO.EFiscal=0,ES_PRODUTO.Quant,ES_PRODUTO.EFiscal) AS EFiscal  ";
                }
                else
                {
                    campos3 = " ES_PRODUTO.EFiscal ";
                }
                sql =
                    "Select ES_PRODUTO.VUn1, ES_PRODUTO.DOC,ES_PRODUTO.TIPO,ES_PRODUTO.DEmis," +
                    campos2 + "," + campos3 + "," + campos1 + "," + campos4 +
                    ",  ES_PRODUTO.CClifor,CLIFOR.NCLIFOR,ES_PRODUTO.CCOi,COI.NCOI from (ES_PRODUTO LEFT JOIN CLIFOR " +
                    "ON ES_PRODUTO.CCLIFOR = CLIFOR.CCLIFOR) LEFT JOIN  " +
                    "COI ON ES_PRODUTO.CCOI=COI.CCOI " +
                    cam1 + " " + cam2 + " " + cam3 + " " + cam4 + " " + cam5 + " " + cam6 + " order By ES_PRODUTO.ID Desc";
                string asql;
                asql = sql;
                Command.CommandText = asql;
                da = new OleDbDataAdapter(Command);
               
                Dt = new DataTable();
                da.Fill(Dt);
                // dt accumulates the exit side: this first result and, later, any open-order rows.
                dt.Merge(Dt);
              
                // The second query fetches entries when entradas is true, or rows that are neither
                // entry nor exit when it is false; cam2 now excludes exits.
                if (entradas == true)
                {
                    cam3 = " AND ES_PRODUTO.Tipo='E' ";
                }
                else
                {
                    cam3 = " AND ES_PRODUTO.Tipo<>'E' ";
                }
                cam2 = " AND ES_PRODUTO.Tipo<>'S' ";
               
                // Mirrors the exit fallback: on entry rows with the matching filter TRUE, a zero
                // EFisico or EFiscal is replaced by Quant.
                if (Operators.CompareString(cam3, " AND ES_PRODUTO.Tipo='E' ", false) == 0 && Operators.CompareString(cam5, " AND COI.FISICO = TRUE ", false) == 0)
                {
                    campos2 = " iif(ES_PRODUTO.EFisico=0,ES_PRODUTO.Quant,ES_PRODUTO.EFisico)  AS EFisico ";
                }
                else
                {
                    campos2 = " ES_PRODUTO.EFisico  ";
                }
                if (Operators.CompareString(cam3, " AND ES_PRODUTO.Tipo='S' ", false) == 0 && Operators.CompareString(cam5, " AND COI.FISICO = TRUE ", false) == 0)
                {
                    campos1 = " iif(ES_PRODUTO.SFisico=0,ES_PRODUTO.Quant,ES_PRODUTO.SFisico) AS SFisico ";
                }
                else
                {
                    campos1 = " ES_PRODUTO.SFisico ";
                }
                if (Operators.CompareString(cam3, " AND ES_PRODUTO.Tipo='E' ", false) == 0 && Operators.CompareString(cam6, " AND COI.FISCAL = TRUE ", false) == 0)
                {
                    campos3 = " iif(ES_PRODUTO.EFiscal=0,ES_PRODUTO.Quant,ES_PRODUTO.EFiscal)  AS EFiscal ";
                }
                else
                {
                    campos3 = " ES_PRODUTO.EFiscal  ";
                }
                if (Operators.CompareString(cam3, " AND ES_PRODUTO.Tipo='S' ", false) == 0 && Operators.CompareString(cam6, " AND COI.FISCAL = TRUE ", false) == 0)
                {
                    campos4 = " iif(ES_PRODUTO.SFiscal=0,ES_PRODUTO.Quant,ES_PRODUTO.SFiscal)  AS SFiscal ";
                }
                else
                {
                    campos4 = " ES_PRODUTO.SFiscal ";
                }
                sql =
                    "Select ES_PRODUTO.VUn1,ES_PRODUTO.DOC,ES_PRODUTO.TIPO,ES_PRODUTO.DEmis," +
                    campos2 + "," + campos3 + "," + campos1 + "," + campos4 +
                    ",  ES_PRODUTO.CClifor,CLIFOR.NCLIFOR,ES_PRODUTO.CCOi,COI.NCOI from (ES_PRODUTO LEFT JOIN CLIFOR " +
                    "ON ES_PRODUTO.CCLIFOR = CLIFOR.CCLIFOR) LEFT JOIN  " +
                    "COI ON ES_PRODUTO.CCOI=COI.CCOI " +
                    cam1 + " " + cam3 + " " + cam2 + " " + cam4 + " " + cam5 + " " + cam6 + "  order By ES_PRODUTO.ID Desc";
                asql = sql;
                Command.CommandText = asql;
                da = new OleDbDataAdapter(Command);
                Dt = new DataTable();
                da.Fill(Dt);

                // dt2 holds the entry side; Dt still holds the same rows and is cleared before it
                // is reused.
                dt2.Merge(Dt);

                if (estoqueosA)
                {
                    if (ordemaberta)
                    {
                        DataTable dtOSA = new DataTable();
                        Dt.Clear();
                        // Clone copies Dt's schema without rows, and the open-order query aliases
                        // its columns to the same names, so the rows fill matching columns; each
                        // is typed as exit S, with Quant in SFisico and zeros in the other
                        // quantity columns.
                        dtOSA = Dt.Clone();
                        cam1 = " where TMP_DOS.DEmis Between " + DI + " and " + DT + " and TMP_POS.CProd = " + Conversions.ToString(cprod);

                        // Only cam5 is applied to open-order rows; the fiscal, inventory and
                        // status filters are not added.
                        sql =
                            "Select TMP_POS.VUn1,TMP_POS.DOC,'S' as TIPO ,TMP_DOS.DEmis, 0 as EFisico, 0 as EFiscal," +
                            "TMP_POS.Quant  as SFisico, 0 as SFiscal,  TMP_DOS.CClifor,TMP_DOS.NCLIFOR,TMP_DOS.CCOi,COI.NCOI " +
                            "from (TMP_POS LEFT JOIN  TMP_DOS ON TMP_POS.DOC=TMP_DOS.DOC) LEFT JOIN " +
                            " COI ON TMP_DOS.CCOI=COI.CCOI " +
                            cam1 + " " + cam5 + "  order By TMP_POS.ID Desc";
                     
                        asql = sql;
                        Command.CommandText = asql;
                        da = new OleDbDataAdapter(Command);
                        da.Fill(dtOSA);
                        dt.Merge(dtOSA);
                    }
                    
                }

                // Merge appends rows because none of these tables has a primary key, so the final
                // table lists the entry rows first, then the exit and open-order rows, each
                // query's rows ordered by ID descending.
                Dt.Clear();
                Dt.Merge(dt2);
                Dt.Merge(dt);

                DS.Tables.Add(Dt);
               
                DS.Tables[0].TableName = "ES_PRODUTO";
                // The inventory query uses the same date range and product but neither the status
                // nor the COI filters, and returns every Inventario column.
                if (inventarioparalelo)
                {
                    DataTable dtIventario = new DataTable();

                    cam1 = " where Inventario.DEmis Between " + DI + " and " + DT + " and Inventario.CProd = " + Conversions.ToString(cprod);
                    sql = "Select * from Inventario " + cam1 + "  order By Inventario.ID Desc";
                    
                  
                    asql = sql;
                    Command.CommandText = asql;
                    da = new OleDbDataAdapter(Command);
                    da.Fill(dtIventario);


                    DS.Tables.Add(dtIventario);
                    DS.Tables[1].TableName = "INVENTARIO";
                }

                DataTable dtMeuGrafico = new DataTable();
                DataTable Dt1;
                DataTable Dt2;
                DataTable DT3;
                cam1 = " where DEmis Between " + DI + " and " + DT + " and CProd = " + Conversions.ToString(cprod) + " AND ES_PRODUTO.Status <> 'CANCEL' ";
                // Each chart query sums QUANT in an inner derived table, written in the
                // bracket-and-period form Jet accepts, then filters by cam1 and groups by month
                // and year. Each query fills only its own sum column and sets the other two to 0.
                sql = "SELECT Month([DEmis]) AS MES, Year([DEmis]) AS ANO, Sum(TUDO.TOTAL_ENTRADAS) AS SOMA_ENTRADAS, 0 as SOMA_SAIDAS,0 as SOMA_OSA " +
                        " FROM [SELECT Cprod,Status,Tipo,DEmis,SUM(QUANT) as TOTAL_ENTRADAS FROM  ES_PRODUTO " +
                        " GROUP BY DEmis,Tipo,Cprod,Status]. AS TUDO  " + cam1 + " AND TIPO ='E' " + " GROUP BY Month(DEmis), YEAR(DEmis)";
               
                asql = sql;
                Command.CommandText = asql;
                da = new OleDbDataAdapter(Command);
              
                Dt1 = new DataTable();
                da.Fill(Dt1);
                dtMeuGrafico.Merge(Dt1);

                cam1 = " where DEmis Between " + DI + " and " + DT + " and CProd = " + Conversions.ToString(cprod) + " AND ES_PRODUTO.Status <> 'CANCEL' ";
                Dt2 = new DataTable();
                // Dt2 and DT3 clone Dt1's schema, so their rows land in the same MES, ANO and sum
                // columns. Merging without a key appends rows, so a month with entries 10 and
                // exits 4 yields two rows, (10, 0, 0) and (0, 4, 0), which a reader must add up
                // per month.
                Dt2 = Dt1.Clone();
                DT3 = new DataTable();
                DT3 = Dt1.Clone();
                sql = "SELECT Month([DEmis]) AS MES, Year([DEmis]) AS ANO,0 AS SOMA_ENTRADAS, " +
                        " Sum(TUDO.TOTAL_SAIDAS) as SOMA_SAIDAS,0 as SOMA_OSA " +
                        " FROM [SELECT Cprod,Status,Tipo,DEmis,SUM(QUANT) as TOTAL_SAIDAS FROM " +
                        " ES_PRODUTO  GROUP BY DEmis,Tipo,Cprod,Status]. AS TUDO  " + cam1 + " AND TIPO ='S' " +
                        " GROUP BY Month(DEmis), YEAR(DEmis)";
               
                asql = sql;
                Command.CommandText = asql;
                da = new OleDbDataAdapter(Command);
                da.Fill(Dt2);
                dtMeuGrafico.Merge(Dt2);

                // Open-order sums come from TMP_POS joined to TMP_DOS, with no Tipo filter.
                sql = "SELECT Month([DEmis]) AS MES, Year([DEmis]) AS ANO,0 AS SOMA_ENTRADAS, " +
                        " 0 as SOMA_SAIDAS,Sum(TUDO.TOTAL_OSA)  as SOMA_OSA " +
                        " FROM [SELECT Cprod, Status, DEmis,SUM(QUANT) as TOTAL_OSA FROM " +
                        " (TMP_POS LEFT JOIN TMP_DOS ON TMP_POS.DOC = TMP_DOS.DOC) GROUP BY DEmis,Cprod,Status]. AS TUDO  " +
                        cam1 + " GROUP BY Month(DEmis), YEAR(DEmis)";
                // No ES_PRODUTO table is in this FROM, so the prefix is removed from cam1's status
                // condition, making it refer to the derived table's Status column.
                sql = sql.Replace("ES_PRODUTO.", "");
                asql = sql;
                Command.CommandText = asql;
                da = new OleDbDataAdapter(Command);
                da.Fill(DT3);
                dtMeuGrafico.Merge(DT3);
                DS.Tables.Add(dtMeuGrafico);
                // GRAFICO is at index 2 when INVENTARIO was added. Otherwise the Tables[2] indexer
                // throws and the table at index 1 is named instead, so GRAFICO is always the last
                // table.
                try
                {
                    DS.Tables[2].TableName = "GRAFICO";
                }
                catch (Exception)
                {
                    DS.Tables[1].TableName = "GRAFICO";
                }
                Command.Dispose();
                return DS;
            }
            catch (Exception ex)
            {
                // Any failure, including a missing date, reaches the caller as a plain Exception
                // with only the original message.
                throw new Exception(ex.Message);
            }
            finally
            {
                // Both fields are disposed and nulled here, and the next call recreates them
                // before use, so the same instance can be called again.
                if (da != null)
                {
                    da.Dispose();
                    da = null;
                }
                if (Command != null)
                {
                    Command.Cancel();
                    Command.Dispose();
                    Command = null;
                }
                GC.Collect();
                Conexao.Desconectar();
            }
        }
    }
}

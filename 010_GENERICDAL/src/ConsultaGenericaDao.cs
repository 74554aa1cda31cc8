/*
 * Checks whether a caller's SELECT yields any row with a non-empty value in one column, filtering
 * on that same column through a single positional OleDb parameter.
 */
using System;
using System.Data.OleDb;
using Microsoft.VisualBasic;
using Loguin.DAL;


namespace GENERIC.DAL
{
   public class ConsultaGenericaDao
   {
      public ConsultaGenericaDao()
      {
      }

        public bool ConsultaGenerica(string strSql, string strCampo, string valor, OleDbType tipo = OleDbType.Integer)
        {
            try
            {
                bool retorno = false;

                OleDbCommand command = new OleDbCommand();
                Conexao.Conectar();
                command.Connection = Conexao.connection;
                // strSql must have no WHERE clause of its own and must select strCampo, because
                // the reader looks that column up by name.
                command.CommandText = strSql + " WHERE " + strCampo + "=?";
                OleDbDataReader Result;
                if (tipo == OleDbType.Integer)
                {
                    // Conversion.Val reads the leading numeric part, so "12abc" becomes 12 and
                    // "abc" becomes 0; Math.Round then rounds half to even, and the checked cast
                    // throws OverflowException outside the int range.
                    int valorFixo = checked((int)System.Math.Round(Conversion.Val(valor)));
                    command.Parameters.Add("?", tipo).Value = valorFixo;
                }
                else
                {
                    command.Parameters.Add("?", tipo).Value = valor;
                }

                Result = command.ExecuteReader();

                while (Result.Read())
                {
                    string Ret = Result[strCampo].ToString();
                   
                    if (string.IsNullOrEmpty(Ret) == false)
                    {
                        retorno = true;
                        break;
                    }
                }

                Result.Close();
                command.Dispose();

                return retorno;
            }
            catch (Exception ex)
            {
                throw;
            }
            finally
            {
                Conexao.Desconectar();
            }

        }

    }
}

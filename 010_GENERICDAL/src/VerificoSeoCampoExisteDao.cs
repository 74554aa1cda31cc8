/*
 * Tests whether a column can be read from a table by selecting at most one row of it on the shared
 * Conexao connection, which is closed in finally.
 */
using System;
using System.Data.OleDb;
using Loguin.DAL;


namespace GENERIC.DAL
{
   public class VerificoSeoCampoExisteDao
   {
      public VerificoSeoCampoExisteDao()
      {
      }
      public bool CampoExiste(string strCampo, string strTabela)
      {
            try
            {
                // retorno starts true and is only ever set to true, so the method returns true
                // whenever the query runs, even on an empty table; a column that cannot be read
                // shows up as the exception rethrown below.
                bool retorno = true;

                OleDbCommand command = new OleDbCommand();
                Conexao.Conectar();
                command.Connection = Conexao.connection;
                command.CommandText = "Select Top 1 " + strCampo + " from "+ strTabela ;
                OleDbDataReader Result;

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

/*
 * Executes one caller-supplied SQL statement through ExecuteNonQuery on the shared Conexao
 * connection, inside a ReadCommitted transaction. It commits on success, and on failure it rolls
 * back and rethrows. When CampoExiste is true, it first asks VerificoSeoCampoExisteDao whether
 * strCampo can be read from strTabela, and if so it returns true without running the statement.
 * The finally block disposes the transaction and command and closes the shared connection on every
 * exit path, including that early return.
 */
using System;
using System.Data;
using System.Data.OleDb;
using Loguin.DAL;

namespace GENERIC.DAL
{
    public class AlterarTabelaDao
    {
        private OleDbTransaction _transacao;
        private OleDbCommand Command;

        public AlterarTabelaDao()
        {
            _transacao = null;
            Command = new OleDbCommand();
        }

        public bool AlterarTabela(string query,bool CampoExiste=false,string strCampo="",string strTabela="")
        {
            bool resultado = false;

            try
            {
                // The probe returns true whenever its SELECT succeeds; if it throws, the exception
                // is swallowed here and the statement runs anyway.
                if (CampoExiste)
                {
                    try
                    {
                        VerificoSeoCampoExisteDao verificar = new VerificoSeoCampoExisteDao();
                        if (verificar.CampoExiste(strCampo, strTabela))
                        { return true; }
                    }
                    catch
                    {
                        
                    }
                }
                Conexao.Conectar();
                
                _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted);

                Command.Connection = Conexao.connection;
                string sql;
                sql = query;
                Command.CommandText = sql;
                Command.Transaction = _transacao;

                int result;
                result = Command.ExecuteNonQuery();
                
                
                Command.Parameters.Clear();
                _transacao.Commit();
                resultado = true;
                return resultado;

            }
            catch(Exception ex)
            {
                if (_transacao != null)
                {
                    _transacao.Rollback();
                }
                throw;
            }
            finally
            {
                if (_transacao != null)
                {
                    _transacao.Dispose();
                    _transacao = null;
                }

                if (Command != null)
                {
                    Command.Cancel();
                    Command.Dispose();
                    // Command is nulled here and is only created in the constructor, so each
                    // instance serves a single call.
                    Command = null;
                }
                GC.Collect();
                Conexao.Desconectar();
            }
        }

        
    }
}

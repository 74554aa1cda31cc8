/*
 * Runs one caller-supplied SQL text statement with ExecuteNonQuery in a ReadCommitted transaction
 * on the shared Conexao connection, returning true after commit. On failure it rolls back the
 * transaction if one was begun, then throws a new plain Exception carrying only the original
 * message, so the original exception type and stack trace are not passed on. The finally block
 * disposes the transaction and command and disconnects.
 */
using System;
using System.Data;
using System.Data.OleDb;
using Loguin.DAL;

namespace GENERIC.DAL
{
    public class AlterarporQueryDao
    {
        private OleDbTransaction _transacao;
        private OleDbCommand Command;

        public AlterarporQueryDao()
        {
            _transacao = null;
            Command = new OleDbCommand();
        }

        public bool AlterarporQuery(string query)
        {
            bool resultado = false;

            try
            { 
                
                Conexao.Conectar();

                _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted);
                Command.Connection = Conexao.connection;
                // cmd is only a second reference to the Command field; nulling it later leaves the
                // field intact for disposal in finally.
                OleDbCommand cmd = Command;
                cmd.Connection = Conexao.connection;
                cmd.CommandType = CommandType.Text;
                string sql;
                sql = query;
                cmd.CommandText = sql;
                cmd.Transaction = _transacao;

                int result;
                result = cmd.ExecuteNonQuery();
              
                cmd.Parameters.Clear();
                cmd = null;

                _transacao.Commit();
                resultado = true;
                return (resultado);
            }

            catch (Exception e)
            {
                if (_transacao != null)
                {
                    _transacao.Rollback();
                }
                
                throw new Exception(e.Message);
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
                    Command = null;
                }
                GC.Collect();
                Conexao.Desconectar();
            }
        }
    }
}

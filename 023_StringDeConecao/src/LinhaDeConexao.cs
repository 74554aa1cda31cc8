/*
 * Keeps one connection string in a static property shared by all instances.
 */
namespace StringDeConecao
{
    public class LinhaDeConexao
    {
        public static string StringDeConexaoDoSistema { get; set; }

        public void ConnectionString(string ParametroDeConexao)
        {
            // A call on any instance overwrites the value every caller sees.
            StringDeConexaoDoSistema = ParametroDeConexao;
        }
    }
}

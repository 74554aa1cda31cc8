using System;
using System.Data;

namespace GENERIC.BLL
{
    /// <summary>
    /// Classe de Negócio que retorna um dataset do movimento de estoque de um determinado produto
    /// </summary>
    public class ObterAnalisedoProdutoBo
    {
        DAL.ObterAnalisedoProdutoDao _ConsultaGenerica;


          
        /// <summary>
        /// Camada de Ligação que consulta o movimento do produto através de parâmetros pré-definidos e retorna um dataset
        /// </summary>
        /// <param name="cprod"> Int com o código do Produto</param>
        /// <param name="entradas">Booleano que representa entradas</param>
        /// <param name="saidas">Booleano que representa saídas</param>
        /// <param name="inventario">Booleano que busca no invetario</param>
        /// <param name="fisico">Booleano que busca no Físico </param>
        /// <param name="fiscal">Booleano que busca no fiscal </param>
        /// <param name="ordemaberta">Booleano que busca em ordem abertas </param>
        /// <param name="inventarioparalelo">Booleano que busca no invetário paralelo</param>
        /// <param name="estoqueosA">Booleano que busca em Estoque Ose</param>
        /// <param name="dInicio">Data de inicio da pesquisa </param>
        /// <param name="dTFim">Data de fim da pesquisa</param>
        /// <returns>DataSet com os campos pertinentes a parâmetros passados</returns>
        public DataSet ObterAnalisedoProduto(int cprod, bool entradas = true, bool saidas = true, bool inventario = true, bool fisico = true, bool fiscal = true, bool ordemaberta = true, bool inventarioparalelo = true, bool estoqueosA = false, DateTime? dInicio = null, DateTime? dTFim = null)
        {
            try
            {
                // The field name is shared with ConsultaGenericaBo, but here it holds an
                // ObterAnalisedoProdutoDao.
                _ConsultaGenerica = new DAL.ObterAnalisedoProdutoDao();

                // All movement kinds except estoqueosA default to true. Null dates are passed
                // straight to the DAO.
                DataSet _tmp= _ConsultaGenerica.ObterAnalisedoProduto(cprod, entradas, saidas, inventario, fisico, fiscal, ordemaberta, inventarioparalelo, estoqueosA, dInicio, dTFim);

                // A null DataSet is treated as failure, so callers always receive a DataSet or an
                // exception.
                if (_tmp == null)
                    throw new ConsultaGenericaExceptions();
                return _tmp;

            }
            catch (Exception)
            {
                // Every failure, including the null-result exception above, becomes a
                // ConsultaGenericaExceptions with no message and no inner exception. The cause is
                // not passed on.
                throw new ConsultaGenericaExceptions();
            }
            finally
            {
                _ConsultaGenerica = null;
                GC.Collect();
            }
        }


    }
}

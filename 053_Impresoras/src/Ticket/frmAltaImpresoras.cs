// El nombre con que la configuración general (060) abre esta ventana: el alta de impresoras del equipo.
using System.Data.OleDb;

namespace Ticket
{
  /// <summary>La ventana de impresoras (Impresoras.frmPrincipal) con el nombre y los argumentos que usa 060.</summary>
  public class frmAltaImpresoras : Impresoras.frmPrincipal
  {
    public frmAltaImpresoras(OleDbConnection conexion, string disco, string proc, string idiomaTrad)
      : base(conexion, disco, proc, idiomaTrad, false)
    {
    }

    public static frmAltaImpresoras Instance(OleDbConnection conexion, string disco, string proc, Utilidades.Redimensionar tamaño, string idiomaTrad)
    {
      return new frmAltaImpresoras(conexion, disco, proc, idiomaTrad);
    }
  }
}

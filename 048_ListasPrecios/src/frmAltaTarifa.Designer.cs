// Lo que la ventana de alta de tarifa necesita: los paneles, los campos y sus manejadores.
// La tarifa es una lista de precios de 057_ListaPrecios (tabla ListasPreciosProductos); el panel de productos la muestra.
using System;
using System.Data;
using System.Windows.Forms;
using A = _4_TpvNet.InterfazMando.Aplicacion;

namespace ListasPrecios
{
    public partial class frmAltaTarifa
    {
        private long codTarifa;
        private int xAnterior;
        private int yAnterior;
        private BindingSource bsrProductos;
        private Panel frHijo;
        private Panel frProductos;
        private DataGridView grdProductos;

        private void InitializeComponent()
        {
            frHijo = new Panel();
            frProductos = new Panel();
            grdProductos = new DataGridView();
            frProductos.SuspendLayout();
            SuspendLayout();
            frHijo.Location = new System.Drawing.Point(12, 12);
            frHijo.Name = "frHijo";
            frHijo.Size = new System.Drawing.Size(600, 400);
            grdProductos.Dock = DockStyle.Fill;
            grdProductos.Name = "grdProductos";
            grdProductos.ReadOnly = true;
            grdProductos.AllowUserToAddRows = false;
            frProductos.Controls.Add(grdProductos);
            frProductos.Name = "frProductos";
            frProductos.Size = new System.Drawing.Size(600, 400);
            ClientSize = new System.Drawing.Size(624, 424);
            Controls.Add(frProductos);
            Controls.Add(frHijo);
            Name = "frmAltaTarifa";
            Text = "frmAltaTarifa";
            frProductos.ResumeLayout(false);
            ResumeLayout(false);
        }

        private void frmAltaTarifa_Load(object sender, EventArgs e)
        {
            CargarProductos();
        }

        private void frmAltaTarifa_Shown(object sender, EventArgs e)
        {
            frProductos.BringToFront();
        }

        private void CargarProductos()
        {
            var productos = new DataTable();
            using (var adaptador = new System.Data.OleDb.OleDbDataAdapter("SELECT Producto, PrecioOriginal, NuevoPrecio, CodigoProducto FROM ListasPreciosProductos WHERE Id_lista = ?", A.ModTratVentana.connection))
            {
                adaptador.SelectCommand.Parameters.AddWithValue("Id_lista", codTarifa);
                adaptador.Fill(productos);
            }
            bsrProductos.DataSource = productos;
            grdProductos.DataSource = bsrProductos;
        }
    }
}

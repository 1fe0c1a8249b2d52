/*
 * Sets up a form for the price list given by codTarifa. The constructor hooks the load and shown
 * handlers and creates the products binding source, then runs the setup: colour the form, resize
 * it against stored dimensions, translate it when the language check passes, and move the products
 * frame onto the child frame.
 */
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using ConfiguracionRegional;
using System.Reflection;
using Utilidades;
using A = _4_TpvNet.InterfazMando.Aplicacion;

namespace ListasPrecios
{
    public partial class frmAltaTarifa : Form
    {
        public frmAltaTarifa(long codTarifa)
        {
            Load += frmAltaTarifa_Load;
            Shown += frmAltaTarifa_Shown;
            bsrProductos = new BindingSource();
            lanzarPrincipal();
            // codTarifa is set only after lanzarPrincipal returns, so nothing in the setup can
            // read it.
            this.codTarifa = codTarifa;
        }

        public void lanzarPrincipal()
        {
            InitializeComponent();
            A.ModTratVentana.colorear = new Colorear(A.ModTratVentana.connection, A.ModTratVentana.dbs, A.ModTratVentana.manager, Assembly.GetExecutingAssembly().GetName().Name + Conversions.ToString(A.GeneralModule.TagForm(150)) + GetType().ToString());
            Form formulario = this;
            A.ModTratVentana.colorear.ColorearFormulario(ref formulario);
            // The stored dimensions are read by ref into xAnterior and yAnterior; after resizing,
            // both hold the form's new size.
            A.ModTratVentana.ajustarVentana.ObtenerDimensiones(ref xAnterior, ref yAnterior);
            A.ModTratVentana.ajustarVentana.CambiarTamaño(this, Width, Height, xAnterior, yAnterior, A.Constantes.Valor(0) != 0);
            xAnterior = Width;
            yAnterior = Height;
            IdiomaTres();
            // The products frame takes the child frame's position, so the two overlap.
            frProductos.Location = frHijo.Location;
        }

        private void IdiomaTres()
        {
            // The comparison result is cast to unsigned before the bound check, so a negative
            // result becomes a very large value.
            if ((uint)Operators.CompareString(A.ModTratVentana.strImpIdioma, A.GeneralModule.TagForm(153), A.Constantes.Valor(4) != 0) > (uint)A.Constantes.Valor(8))
            {
                A.ModTratVentana.idiomas = new Idiomas();
                Form formulario = this;
                A.ModTratVentana.idiomas.TraducirFormulario(A.ModTratVentana.connection, ref formulario);
            }
        }
    }
}

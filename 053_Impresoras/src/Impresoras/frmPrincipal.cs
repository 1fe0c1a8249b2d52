// La ventana de impresoras que abre la configuración del TPV (058). Guarda lo que leen
// las comandas (005, ProcesarComanda: obtenerImpresora) y el visor de cocina (001): la impresora de tickets de este
// equipo y sus caracteres por línea, en su fila de terminales (disco y procesador). Imprimir prueba manda una línea
// de ese ancho a la impresora elegida. Sus imágenes (My.Resources) tienen el nombre oculto: los botones van sin ellas.
using System;
using System.Data;
using System.Data.OleDb;
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;
using UtilidadesNet;

namespace Impresoras
{
  public class frmPrincipal : Form
  {
    private static frmPrincipal m_FormDefInstance;
    private readonly ConexionNet cn;
    private readonly string equipo;
    private readonly ComboBox cmbImpresora = new ComboBox { Name = "cmbImpresora", Location = new Point(160, 20), Width = 230 };
    private readonly NumericUpDown numCaracteres = new NumericUpDown { Name = "numCaracteres", Location = new Point(160, 60), Minimum = 20, Maximum = 80, Value = 42 };

    public frmPrincipal(OleDbConnection conexion, string disco, string proc, string idiomaTrad, bool otro)
    {
      cn = new ConexionNet(conexion);
      equipo = disco + proc;
      Text = "Impresoras";
      ClientSize = new Size(410, 150);
      StartPosition = FormStartPosition.CenterScreen;
      Controls.Add(new Label { Text = "Impresora", Location = new Point(20, 23), AutoSize = true });
      Controls.Add(new Label { Text = "Caracteres por línea", Location = new Point(20, 63), AutoSize = true });
      Controls.AddRange(new Control[] { cmbImpresora, numCaracteres });
      Boton("btnAceptar", "Aceptar", 20, Aceptar);
      Boton("btnPrueba", "Imprimir prueba", 150, Prueba);
      Boton("btnCancelar", "Cancelar", 280, (o, e) => Close());
      foreach (string impresora in PrinterSettings.InstalledPrinters)
        cmbImpresora.Items.Add(impresora);
      DataTableReader fila = cn.ConsultaBD_DataTableReader("SELECT Impresora, Caracteres FROM terminales WHERE disco = ?", equipo);
      if (fila != null && fila.Read())
      {
        if (!(fila["Impresora"] is DBNull)) cmbImpresora.Text = Convert.ToString(fila["Impresora"]);
        if (!(fila["Caracteres"] is DBNull)) numCaracteres.Value = Math.Max(numCaracteres.Minimum, Math.Min(numCaracteres.Maximum, (decimal) Microsoft.VisualBasic.Conversion.Val(fila["Caracteres"])));
      }
      if (fila != null) fila.Close();
    }

    /// <summary>La ventana ya abierta, o una nueva.</summary>
    public static frmPrincipal Instance(OleDbConnection conexion, string disco, string proc, string idiomaTrad, bool otro)
    {
      if (m_FormDefInstance == null || m_FormDefInstance.IsDisposed)
        m_FormDefInstance = new frmPrincipal(conexion, disco, proc, idiomaTrad, otro);
      else
        m_FormDefInstance.Activate();
      return m_FormDefInstance;
    }

    private void Boton(string nombre, string texto, int x, EventHandler pulsar)
    {
      Button boton = new Button { Name = nombre, Text = texto, Location = new Point(x, 100), Size = new Size(110, 35) };
      boton.Click += pulsar;
      Controls.Add(boton);
    }

    /// <summary>Guarda la impresora y su ancho en la fila de este equipo (la crea si aún no tiene) y cierra.</summary>
    private void Aceptar(object sender, EventArgs e)
    {
      string caracteres = numCaracteres.Value.ToString();
      if (cn.GrabacionBD("UPDATE terminales SET Impresora = ?, Caracteres = ? WHERE disco = ?", cmbImpresora.Text, caracteres, equipo) == 0)
        cn.GrabacionBD("INSERT INTO terminales (disco, Impresora, Caracteres) VALUES (?, ?, ?)", equipo, cmbImpresora.Text, caracteres);
      Close();
    }

    private void Prueba(object sender, EventArgs e)
    {
      RawPrinterHelper.SendStringToPrinter(cmbImpresora.Text, cmbImpresora.Text + "\r\n" + new string('-', (int) numCaracteres.Value) + "\r\n");
    }
  }
}

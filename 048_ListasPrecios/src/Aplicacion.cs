// El estado de la aplicación que la ventana lee (conexión, terminal, ayudantes de 012), que el programa que la abre
// rellena. GeneralModule.TagForm y Constantes.Valor son los accesores de las tablas ocultas de textos y números:
// sólo para que compile; no descodifican nada, devuelven "" y 0.
using System.Data.OleDb;
using Utilidades;

namespace _4_TpvNet.InterfazMando.Aplicacion
{
    public static class ModTratVentana
    {
        public static OleDbConnection connection;
        public static string dbs;
        public static string manager;
        public static string strImpIdioma;
        public static Colorear colorear;
        public static Redimensionar ajustarVentana;
        public static Idiomas idiomas;
    }

    public static class GeneralModule
    {
        public static string TagForm(int id)
        {
            return "";
        }
    }

    public static class Constantes
    {
        public static int Valor(int id)
        {
            return 0;
        }
    }
}

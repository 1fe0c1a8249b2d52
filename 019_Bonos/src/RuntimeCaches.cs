// Accesores de las tablas ocultas de textos y constantes de la parte: sólo para que compile; no descodifican nada,
// los textos son "" y los números 0.
namespace AppCore.RuntimeCaches
{
    internal static class LiteralStrings
    {
        internal static string Get(int id)
        {
            return "";
        }
    }

    internal static class ConstantPool
    {
        internal static int Get(int id)
        {
            return 0;
        }
    }

    internal static class ColorValues
    {
        internal static int Value
        {
            get { return 0; }
        }
    }
}

// Accesor de la tabla de textos oculta de la parte: sólo para que compile; no descodifica nada y devuelve "".
namespace Impresoras.My
{
  internal static class ResourceStrings
  {
    internal static string GetString(int id)
    {
      return "";
    }
  }
}

using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Globalization;
using System.Reflection;
using System.Resources;

namespace Impresoras.My
{
  [GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0")]
  [Microsoft.VisualBasic.CompilerServices.StandardModule]
  [Microsoft.VisualBasic.HideModuleName]
  [DebuggerNonUserCode]
  internal sealed class Resources
  {
    private static ResourceManager resourceMan;
    private static CultureInfo resourceCulture;

    [EditorBrowsable(EditorBrowsableState.Advanced)]
    internal static ResourceManager ResourceManager
    {
      get
      {
        if (object.ReferenceEquals(Resources.resourceMan, null))
        {
          Resources.resourceMan = new ResourceManager(ResourceStrings.GetString(1), typeof (Resources).Assembly);
        }
        return Resources.resourceMan;
      }
    }

    [EditorBrowsable(EditorBrowsableState.Advanced)]
    internal static CultureInfo Culture
    {
      get
      {
        return Resources.resourceCulture;
      }
      set
      {
        Resources.resourceCulture = value;
      }
    }

    internal static Bitmap Aceptar1
    {
      get
      {
        return (Bitmap) Resources.ResourceManager.GetObject(ResourceStrings.GetString(42), Resources.resourceCulture);
      }
    }

    internal static Bitmap cancelar
    {
      get
      {
        return (Bitmap) Resources.ResourceManager.GetObject(ResourceStrings.GetString(59), Resources.resourceCulture);
      }
    }

    internal static Bitmap devolucion_Proveedor
    {
      get
      {
        return (Bitmap) Resources.ResourceManager.GetObject(ResourceStrings.GetString(76), Resources.resourceCulture);
      }
    }

    internal static Bitmap impresora2
    {
      get
      {
        return (Bitmap) Resources.ResourceManager.GetObject(ResourceStrings.GetString(117), Resources.resourceCulture);
      }
    }

    internal static Bitmap modificar
    {
      get
      {
        return (Bitmap) Resources.ResourceManager.GetObject(ResourceStrings.GetString(138), Resources.resourceCulture);
      }
    }

    internal static Bitmap nuevo1
    {
      get
      {
        return (Bitmap) Resources.ResourceManager.GetObject(ResourceStrings.GetString(157), Resources.resourceCulture);
      }
    }

    internal static Bitmap Print_50
    {
      get
      {
        return (Bitmap) Resources.ResourceManager.GetObject(ResourceStrings.GetString(170), Resources.resourceCulture);
      }
    }
  }
}

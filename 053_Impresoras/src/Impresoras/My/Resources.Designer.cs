using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Globalization;
using System.Reflection;
using System.Resources;

namespace Impresoras.Support
{
  [GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0")]
  [Microsoft.VisualBasic.CompilerServices.StandardModule]
  [Microsoft.VisualBasic.HideModuleName]
  [DebuggerNonUserCode]
  internal sealed class Resources2
  {
    private static ResourceManager resourceMan;
    private static CultureInfo resourceCulture;

    [EditorBrowsable(EditorBrowsableState.Advanced)]
    internal static ResourceManager ResourceManager
    {
      get
      {
        if (object.ReferenceEquals((object) Resources2.resourceMan, (object) null))
        {
          ResourceManager resourceManager = new ResourceManager(ResourceStrings.GetString(1), typeof (Resources2).Assembly);
          Resources2.resourceMan = resourceManager;
        }
        return Resources2.resourceMan;
      }
    }

    [EditorBrowsable(EditorBrowsableState.Advanced)]
    internal static CultureInfo Culture
    {
      get
      {
        return Resources2.resourceCulture;
      }
      set
      {
        Resources2.resourceCulture = value;
      }
    }

    internal static Bitmap Aceptar1
    {
      get
      {
        object obj = Resources2.ResourceManager.GetObject(ResourceStrings.GetString(42), Resources2.resourceCulture);
        return (Bitmap) obj;
      }
    }

    internal static Bitmap cancelar
    {
      get
      {
        object obj = Resources2.ResourceManager.GetObject(ResourceStrings.GetString(59), Resources2.resourceCulture);
        return (Bitmap) obj;
      }
    }

    internal static Bitmap devolucion_Proveedor
    {
      get
      {
        object obj = Resources2.ResourceManager.GetObject(ResourceStrings.GetString(76), Resources2.resourceCulture);
        return (Bitmap) obj;
      }
    }

    internal static Bitmap impresora2
    {
      get
      {
        object obj = Resources2.ResourceManager.GetObject(ResourceStrings.GetString(117), Resources2.resourceCulture);
        return (Bitmap) obj;
      }
    }

    internal static Bitmap modificar
    {
      get
      {
        object obj = Resources2.ResourceManager.GetObject(ResourceStrings.GetString(138), Resources2.resourceCulture);
        return (Bitmap) obj;
      }
    }

    internal static Bitmap nuevo1
    {
      get
      {
        object obj = Resources2.ResourceManager.GetObject(ResourceStrings.GetString(157), Resources2.resourceCulture);
        return (Bitmap) obj;
      }
    }

    internal static Bitmap Print_50
    {
      get
      {
        object obj = Resources2.ResourceManager.GetObject(ResourceStrings.GetString(170), Resources2.resourceCulture);
        return (Bitmap) obj;
      }
    }
  }
}

/*
 * Exposes the shared, synchronized MySettings.Default instance as My.Settings, so every caller
 * reads and writes the same settings object.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.CodeDom.Compiler;
using System.ComponentModel.Design;
using System.Diagnostics;
using System.Runtime.CompilerServices;

namespace Impresoras.My
{
  [DebuggerNonUserCode]
  [HideModuleName]
  [StandardModule]
  internal sealed class SettingsModule
  {
    [HelpKeyword("My.Settings")]
    internal static Impresoras.My.MySettings Settings
    {
      get
      {
        return Impresoras.My.MySettings.Default;
      }
    }
  }
}

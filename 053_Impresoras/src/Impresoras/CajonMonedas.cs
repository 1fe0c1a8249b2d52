/*
 * Opens a cash drawer by sending up to five control characters, given as decimal codes, to a
 * printer. The first Abrir splits a pipe-separated code string. For a USB port with a named
 * printer, it sends the characters raw through RawPrinterHelper. Otherwise it writes them to
 * prueba.txt and runs NET USE /DELETE on the port. The second overload takes the five codes
 * already split and always sends them raw.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace Impresoras
{
  public class CajonMonedas
  {
    [MethodImpl(MethodImplOptions.NoOptimization | MethodImplOptions.NoInlining)]
    public void Abrir(string impresora, string secuencia, string puerto)
    {
      // Slots left empty become 0 through Conversion.Val, so a shorter sequence sends Chr(0) in
      // the missing positions.
      string carac1 = "";
      string carac2 = "";
      string carac3 = "";
      string carac4 = "";
      string carac5 = "";
      // UBound is the piece count minus one, so "27|112|0" gives 2, fills carac1 to carac3 and
      // leaves carac4 and carac5 empty; pieces after the fifth are ignored.
      if (Microsoft.VisualBasic.Information.UBound(Strings.Split(secuencia, "|", -1, CompareMethod.Binary), 1) >= 0)
        carac1 = Strings.Split(secuencia, "|", -1, CompareMethod.Binary)[0];
      if (Microsoft.VisualBasic.Information.UBound(Strings.Split(secuencia, "|", -1, CompareMethod.Binary), 1) >= 1)
        carac2 = Strings.Split(secuencia, "|", -1, CompareMethod.Binary)[1];
      if (Microsoft.VisualBasic.Information.UBound(Strings.Split(secuencia, "|", -1, CompareMethod.Binary), 1) >= 2)
        carac3 = Strings.Split(secuencia, "|", -1, CompareMethod.Binary)[2];
      if (Microsoft.VisualBasic.Information.UBound(Strings.Split(secuencia, "|", -1, CompareMethod.Binary), 1) >= 3)
        carac4 = Strings.Split(secuencia, "|", -1, CompareMethod.Binary)[3];
      if (Microsoft.VisualBasic.Information.UBound(Strings.Split(secuencia, "|", -1, CompareMethod.Binary), 1) >= 4)
        carac5 = Strings.Split(secuencia, "|", -1, CompareMethod.Binary)[4];
      // Upper-casing makes the USB test case-insensitive; the non-short-circuit & also reads
      // impresora.Length when the port is not USB.
      if (Strings.UCase(puerto).Contains("USB") & impresora.Length > 0)
        RawPrinterHelper.SendStringToPrinter(impresora, Conversions.ToString(Strings.Chr(checked ((int) Math.Round(Conversion.Val(carac1))))) + Conversions.ToString(Strings.Chr(checked ((int) Math.Round(Conversion.Val(carac2))))) + Conversions.ToString(Strings.Chr(checked ((int) Math.Round(Conversion.Val(carac3))))) + Conversions.ToString(Strings.Chr(checked ((int) Math.Round(Conversion.Val(carac4))))) + Conversions.ToString(Strings.Chr(checked ((int) Math.Round(Conversion.Val(carac5))))));
      else
      {
        int intFilenum = FileSystem.FreeFile();
        // PrintLine adds a line terminator after the five characters; the finally block closes
        // file 1 even when writing throws.
        FileSystem.FileOpen(1, "prueba.txt", OpenMode.Output);
        try
        {
          FileSystem.PrintLine(1, Conversions.ToString(Strings.Chr(checked ((int) Math.Round(Conversion.Val(carac1))))) + Conversions.ToString(Strings.Chr(checked ((int) Math.Round(Conversion.Val(carac2))))) + Conversions.ToString(Strings.Chr(checked ((int) Math.Round(Conversion.Val(carac3))))) + Conversions.ToString(Strings.Chr(checked ((int) Math.Round(Conversion.Val(carac4))))) + Conversions.ToString(Strings.Chr(checked ((int) Math.Round(Conversion.Val(carac5))))));
        }
        finally
        {
          FileSystem.FileClose(1);
        }
        // A port naming any of these command-shell characters returns here, after the file is
        // written but before NET USE runs.
        if (puerto != null && puerto.IndexOfAny(new char[] { '&', '|', '<', '>', '^', '"', '%' }) >= 0)
          return;
        // Wait is false, so the command starts and the method returns without waiting for it.
        Interaction.Shell("NET USE " + puerto + " /DELETE /YES", AppWinStyle.NormalFocus, false, -1);
      }
    }

    /// <summary>
    /// Each code goes through Val, Round and Chr, so "27.6" is sent as Chr(28).
    /// </summary>
    public void Abrir(string impresora, string puerto, string carac1, string carac2, string carac3, string carac4, string carac5)
    {
      RawPrinterHelper.SendStringToPrinter(impresora, Conversions.ToString(Strings.Chr(checked ((int) Math.Round(Conversion.Val(carac1))))) + Conversions.ToString(Strings.Chr(checked ((int) Math.Round(Conversion.Val(carac2))))) + Conversions.ToString(Strings.Chr(checked ((int) Math.Round(Conversion.Val(carac3))))) + Conversions.ToString(Strings.Chr(checked ((int) Math.Round(Conversion.Val(carac4))))) + Conversions.ToString(Strings.Chr(checked ((int) Math.Round(Conversion.Val(carac5))))));
    }
  }
}

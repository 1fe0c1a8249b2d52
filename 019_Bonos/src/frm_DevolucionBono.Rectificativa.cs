/*
 * Writes one text record per row returned for an invoice number. GrabarDetalle_Rectificativa runs
 * a query filtered by numFactura and reads the rows in order. For each row it joins labelled
 * values, each followed by a shared separator, into a single string. It passes each string to
 * Insert_BD_Local, then closes the reader once every row has been read.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using LiteralStrings = AppCore.RuntimeCaches.LiteralStrings;
using ConstantPool = AppCore.RuntimeCaches.ConstantPool;
using ColorValues = AppCore.RuntimeCaches.ColorValues;
namespace Bonos
{
    public partial class frm_DevolucionBono : System.Windows.Forms.Form
    {
        /// <summary>
        /// Each row read causes exactly one insert, so a query that returns no rows writes nothing,
        /// and three rows write three records.
        /// </summary>
        public void GrabarDetalle_Rectificativa(Utilidades.ConexionBD bd, long numAbono, long numFactura)
        {
            string sql = "";
            string detalle = "";
            // The invoice number is appended as text to the end of the query string, so it is the
            // only value that varies in this query.
            string stringSQL = LiteralStrings.Get(27615) + Conversions.ToString(numFactura);
            System.Data.DataTableReader data = bd.ConsultaBD_DataTableReader(stringSQL);
            // The same separator ends every label and value pair, including the last one, so each
            // finished record ends with the separator.
            string separador = LiteralStrings.Get(6037);
            while (data.Read())
            {
                // Assigning here rather than appending restarts the record for each row, so fields
                // from an earlier row never carry into the next record.
                detalle = LiteralStrings.Get(27718) + Conversions.ToString(numFactura) + separador;
                // ColorValues.Value is the same for every row, while the fields that follow are
                // read from the current row.
                detalle = detalle + LiteralStrings.Get(27743) + Conversions.ToString(ColorValues.Value) + separador;
                // Column values come back as objects, so the late-bound concatenation turns them
                // into text before the separator is added.
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(27764), data[LiteralStrings.Get(4843)]), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(27779), data[LiteralStrings.Get(27798)]), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(27815), data[LiteralStrings.Get(27834)]), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(27851), data[LiteralStrings.Get(4572)]), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(27866), data[LiteralStrings.Get(27887)]), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(27906), data[LiteralStrings.Get(27923)]), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(27938), data[LiteralStrings.Get(27963)]), separador));
                // This field and the next two are compared with a pooled constant and replaced by
                // one of two pooled values. The comparison uses text rules when the third constant
                // is nonzero. IIf evaluates both choices before returning one.
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(27986), Interaction.IIf(Operators.ConditionalCompareObjectEqual(data[LiteralStrings.Get(28001)], ConstantPool.Get(5516), ConstantPool.Get(5520) != 0), ConstantPool.Get(5524), ConstantPool.Get(5528))), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(28014), Interaction.IIf(Operators.ConditionalCompareObjectEqual(data[LiteralStrings.Get(28045)], ConstantPool.Get(5532), ConstantPool.Get(5536) != 0), ConstantPool.Get(5540), ConstantPool.Get(5544))), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(28074), Interaction.IIf(Operators.ConditionalCompareObjectEqual(data[LiteralStrings.Get(28085)], ConstantPool.Get(5548), ConstantPool.Get(5552) != 0), ConstantPool.Get(5556), ConstantPool.Get(5560))), separador));
                // A database null in this column is replaced by a fixed literal. The column is
                // read twice, once for the null test and once for the value.
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(28094), Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(data[LiteralStrings.Get(28111)])), LiteralStrings.Get(1991), RuntimeHelpers.GetObjectValue(data[LiteralStrings.Get(28111)]))), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(28126), data[LiteralStrings.Get(28145)]), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(28162), data[LiteralStrings.Get(28189)]), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(28214), data[LiteralStrings.Get(28239)]), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(28262), data[LiteralStrings.Get(28293)]), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(28322), data[LiteralStrings.Get(28345)]), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(28366), data[LiteralStrings.Get(28389)]), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(28410), data[LiteralStrings.Get(28441)]), separador));
                detalle = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(detalle + LiteralStrings.Get(28470), data[LiteralStrings.Get(28493)]), separador));
                sql = LiteralStrings.Get(28514) + Conversions.ToString(numAbono) + separador;
                // This runs inside the loop, once per row. It passes the built record with empty
                // strings for the other text arguments and a flag that is true when the pooled
                // constant is nonzero.
                bd.Insert_BD_Local(LiteralStrings.Get(28557), detalle, "", ConstantPool.Get(5564) != 0, "");
            }

            // The reader is released only after the loop has consumed all rows.
            data.Close();
        }
    }
}

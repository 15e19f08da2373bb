/*
 * Wraps a Shape with an adjustment default and an hf value: after clearing the Shape's AvLst, the
 * constructor sets adj from 28868 and hf from 115470 via Helper.FmlaLiteralValue, raises SaveHF,
 * and then calls SetLoadedAvLstValues.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for HeptagonShape.
    /// </summary>
    internal class HeptagonShape : ShapeObject
    {
        #region ' Variables '

        double q1;
        double q2;
        double q3;
        double wd2;
        double hd2;
        double cd2;
        double cd4;
        double x1;
        double x2;
        double x3;
        double x4;
        double x5;
        double y1;
        double y2;
        double y3;
        double y4;
        double dx1;
        #endregion 

        #region ' Constructor '
        public HeptagonShape(Shape e)
        {
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
			this.adj = Helper.FmlaLiteralValue(28868);
			this.hf = Helper.FmlaLiteralValue(115470);

            // Raised after hf is filled and before SetLoadedAvLstValues; this constructor leaves
            // vf untouched.
            this.SaveHF = true;
            
            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        #endregion
    }
}

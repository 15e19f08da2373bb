/*
 * Wraps a Shape with an adjustment default and an hf value: the constructor clears the Shape's
 * AvLst, stores Helper.FmlaLiteralValue(42533) in adj and Helper.FmlaLiteralValue(105146) in hf,
 * sets SaveHF, and then calls SetLoadedAvLstValues.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for GearSixShape.
    /// </summary>
    internal class GearSixShape : ShapeObject
    {
        #region ' Variables '
        
        /// <summary>
        /// Declared without initializers, and the constructor assigns none of them, so each is 0.0
        /// after it runs.
        /// </summary>
        double hd2;
        double hd4;
        double hd3;
        double cd4;
        double cd2;

        double x1;
        double dx1;
        double dx2;
        double x3;
        double dx3a;
        double x4;
        double dx4;
        double dx3;
        double x5;
        double x6;
        double y4;
        double y1;
        double y3;
        double x2a;
        double y5;
        double y6;
        double dy2;
        double y2;
        double dy5a;
        double dy6;
        double ss;
        double x7;
        double x8;
        double x9;
        double x10;
        double x11;
        #endregion 

        #region ' Constructor '
        public GearSixShape(Shape e)
        {
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj = Helper.FmlaLiteralValue(42533);
            this.hf = Helper.FmlaLiteralValue(105146);

            // Only SaveHF is raised here; this constructor does not touch vf or SaveVF.
            this.SaveHF = true;

            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}

/*
 * Wraps a Shape with four adjustment defaults: the constructor clears the Shape's AvLst, sets adj1
 * and adj2 from 25000, adj3 from 12500 and adj4 from 48123 via Helper.FmlaLiteralValue, and then
 * calls SetLoadedAvLstValues.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for BorderedShape.
    /// </summary>
    internal class BorderedShape : ShapeObject
    {
        #region ' Variables '
        double y2;
        double y3;
        double y4;
        double dy1;
        double dy2;
        double dy3;
        double dy4;
        double dy6;
        double dy5;
        double y5;
        double x1;
        double x2;
        double x3;
        double x4;
        double x5;
        double dx1;
        double dx2;
        double dx3;
        double dx4;
        double dx5;

        #endregion 

        #region ' Constructor '
        public BorderedShape(Shape e)
        {
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();

            // set adjustment values
            this.adj1 = Helper.FmlaLiteralValue(25000);
            this.adj2 = Helper.FmlaLiteralValue(25000);
            this.adj3 = Helper.FmlaLiteralValue(12500);
            // This is the last default set; SetLoadedAvLstValues is called only after it, so all
            // four are in place first.
            this.adj4 = Helper.FmlaLiteralValue(48123);

            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }

        #endregion
    }
}

/*
 * Wraps a Shape with five adjustment defaults. The constructor clears the Shape's AvLst, fills
 * adj1 to adj3 from 25000, adj4 from 43750 and adj5 from 75000 through Helper.FmlaLiteralValue,
 * and only then calls SetLoadedAvLstValues.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for BoxWhiteShape.
    /// </summary>
    internal class BoxWhiteShape : ShapeObject
    {
        #region ' Variables '
        /// <summary>
        /// The constructor assigns none of these doubles, so they stay 0.0 unless other code writes
        /// them.
        /// </summary>
        double dy1;
        double dy2;
        double dy3;
        double dy4;
        double dy5;
        double y6;
        double y7;
        double y4;
        double y5;
        double y3;
        double y2;
        double adjY;
        double adjX;
        double dy9;
        double dy8;
        double dy10;
        double dx6;
        double dx5;
        double dx7;
        double dx4;
        double dx2;
        double lpArrowBasePosY;
        double lpHalfArrowHeight;
        double x1;
        double x2;
        double x3;
        double x4;
        double x5;
        double y1;
        double y8;
        double dx1;
        double dx3;

        #endregion 

        #region ' Constructor '
        public BoxWhiteShape(Shape e)
        {
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();

            // set adjustment values
            this.adj1 = Helper.FmlaLiteralValue(25000);
            this.adj2 = Helper.FmlaLiteralValue(25000);
            this.adj3 = Helper.FmlaLiteralValue(25000);
            this.adj4 = Helper.FmlaLiteralValue(43750);
            // adj5 is set last; moving SetLoadedAvLstValues above any of these five assignments
            // would run it before that default exists.
            this.adj5 = Helper.FmlaLiteralValue(75000);

            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }

        #endregion
    }
}

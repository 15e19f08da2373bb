/*
 * Wraps a Shape with four adjustment defaults: after clearing the Shape's AvLst, the constructor
 * fills adj1 to adj4 through Helper.FmlaLiteralValue, with adj1 to adj3 from 25000 and adj4 from
 * 64977, and then calls SetLoadedAvLstValues.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for BlockArcShape.
    /// </summary>
    internal class BlockArcShape : ShapeObject
    {
    #region ' Variables '
       
		double aMax;
		double cd2;
		double f;
		double asum;
		double af;
		double h2;
		double th;
		double asum3;
		double sx1;
		double th3;
		double w3;
		double x1;
		double x2;
		double x3;
		double y1;
		double y2;
		double y3;
		double dx1;
		double dy1;

			
        #endregion 
        
        #region ' Constructor '
        public BlockArcShape(Shape e)
        {
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj1 = Helper.FmlaLiteralValue(25000);
            this.adj2 = Helper.FmlaLiteralValue(25000);
            this.adj3 = Helper.FmlaLiteralValue(25000);
            // All four defaults are assigned before SetLoadedAvLstValues runs, so that call sees
            // every one of them.
            this.adj4 = Helper.FmlaLiteralValue(64977);
            
            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}

/*
 * Wraps a Shape with two adjustment defaults: the constructor clears the Shape's AvLst, sets adj1
 * from 25000 and adj2 from 16667 through Helper.FmlaLiteralValue, and then calls
 * SetLoadedAvLstValues with the stored Shape.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for PieSliceShape.
    /// </summary>
    internal class PieSliceShape : ShapeObject
    {
        #region ' Variables '
        
        /// <summary>
        /// Declared without initializers and not set by the constructor, so each holds 0.0.
        /// </summary>
        double cd4;
        double cd2;
        double th2;
        double t2;
        double z;
        double ix;
        double ah;
        double x1;
        double dx1;
        double idx;
        double dx2;
        double x2;
        double idy;
        double ymax;
        double ymin;
        double y6;
        double xmax;
        double x3;
        double y1;
        double dy1;
        double y2;
        double dy2;
        double il;
        double ir;
        double it;
	

      
        #endregion 

        #region ' Constructor '
        public PieSliceShape(Shape e)
        {
            // Stored first because SetLoadedAvLstValues is passed this field.
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj1 = Helper.FmlaLiteralValue(25000);
            // Both defaults exist before SetLoadedAvLstValues, which comes last.
            this.adj2 = Helper.FmlaLiteralValue(16667);
         
            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}

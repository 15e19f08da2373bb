/*
 * Wraps a Shape with two adjustment defaults, both built from 50000 by Helper.FmlaLiteralValue.
 * They are set after the Shape's AvLst is cleared and before SetLoadedAvLstValues is called with
 * the stored Shape.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for HalfFrameShape.
    /// </summary>
    internal class HalfFrameShape : ShapeObject
    {
        #region ' Variables '
        double cd4;
        double cd2;
        double z;
        double ix;
        double ah;
        double x1;
        double dx1;
        double idx;
        double dx2;
        double x2;
        
        double ymin;
     
        #endregion 
        #region ' Constructor '
        /// <summary>
        /// Throws NullReferenceException at the Clear call if e or its AvLst is null.
        /// </summary>
        public HalfFrameShape(Shape e)
        {
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj1 = Helper.FmlaLiteralValue(50000);
            this.adj2 = Helper.FmlaLiteralValue(50000);
         
            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}

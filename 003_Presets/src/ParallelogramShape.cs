/*
 * Wraps a Shape with two adjustment defaults: once the Shape's AvLst is cleared, adj1 comes from
 * Helper.FmlaLiteralValue(16667) and adj2 from Helper.FmlaLiteralValue(0), and
 * SetLoadedAvLstValues runs last.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for ParallelogramShape.
    /// </summary>
    internal class ParallelogramShape : ShapeObject
    {
        #region ' Variables '
       
        /// <summary>
        /// No constructor step writes these doubles, so they remain 0.0.
        /// </summary>
        double cd4;
        double maxAdj2;
        double a2;
        double i;
        double sa;
        double c3d4;
        double sb;
        double a21;
        double sc;
        double dx;
        double dy;
        double x1;
        double y1;

				
        #endregion 
        
        #region ' Constructor '
        /// <summary>
        /// e and its AvLst must be non-null, or Clear throws NullReferenceException.
        /// </summary>
        public ParallelogramShape(Shape e)
        {
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj1 = Helper.FmlaLiteralValue(16667);
            this.adj2 = Helper.FmlaLiteralValue(0);
      
            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}

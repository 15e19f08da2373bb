using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for ChevronShape.
    /// </summary>
    internal class ChevronShape : ShapeObject
    {
        #region ' Variables '
       
        /// <summary>
        /// None of these fields is assigned in the constructor.
        /// </summary>
        double cd2;
        double cd4;
        double hc;
        double hd2;
        double vc;
      
        #endregion 
        
        #region ' Constructor '
        public ChevronShape(Shape e)
        {
            // Clearing AvLst before loading means the shape ends up with exactly the defaults plus
            // whatever SetLoadedAvLstValues supplies.
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj = Helper.FmlaLiteralValue(16667);

            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}

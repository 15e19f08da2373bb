/*
 * Wraps a Shape with a single adjustment default: after the Shape's AvLst is cleared, adj is set
 * from Helper.FmlaLiteralValue(4653), and SetLoadedAvLstValues is called last with the stored
 * Shape.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for StarBurstShape.
    /// </summary>
    internal class StarBurstShape : ShapeObject
    {
        #region ' Variables '
        
        /// <summary>
        /// The constructor leaves all these doubles at their default of 0.0.
        /// </summary>
        double cd2;
        double cd4;
        double hd2;
        double hd4;
        double hd8;
        double ht;
        double il;
        double ir;
        double it;
        double ib;
        double gd2;
        double gd4;
        double gd8;
        double gd16;
        double md8;
        double dlt;
        double igt;
        double it2;
        double iqt;
        double idt;
        #endregion 
        
        #region ' Constructor '
        public StarBurstShape(Shape e)
        {
            // Stored before anything else because Clear and SetLoadedAvLstValues reach the Shape
            // through this field.
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj = Helper.FmlaLiteralValue(4653);

            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}

/*
 * Stores the given shape, clears shape.ᜀ().ᜀ(), assigns adj the literal 50000.0 and then passes
 * the shape to SetLoadedAvLstValues.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class SingleAdjustmentTallShape : ShapeObject
	{
		/// <summary>
		/// guide1 to guide34 are private doubles that the constructor leaves at their C# default of
		/// 0.0.
		/// </summary>
		private double	guide1;
		private double	guide2;
		private double	guide3;
		private double	guide4;
		private double	guide5;
		private double	guide6;
		private double	guide7;
		private double	guide8;
		private double	guide9;
		private double	guide10;
		private double	guide11;
		private double	guide12;
		private double	guide13;
		private double	guide14;
		private double	guide15;
		private double	guide16;
		private double	guide17;
		private double	guide18;
		private double	guide19;
		private double	guide20;
		private double	guide21;
		private double	guide22;
		private double	guide23;
		private double	guide24;
		private double	guide25;
		private double	guide26;
		private double	guide27;
		private double	guide28;
		private double	guide29;
		private double	guide30;
		private double	guide31;
		private double	guide32;
		private double	guide33;
		private double	guide34;
		public SingleAdjustmentTallShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			// Assigned before SetLoadedAvLstValues, so the value is already stored when that call
			// runs; swapping the two lines would reverse that.
			this.adj = Helper.FmlaLiteralValue(50000.0);
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}

/*
 * Stores the given shape, clears shape.ᜀ().ᜀ(), sets adj to 25000.0 via Helper.FmlaLiteralValue,
 * then calls SetLoadedAvLstValues.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class SingleAdjustmentQuarterShape : ShapeObject
	{
		/// <summary>
		/// Seventeen private doubles that the constructor leaves untouched, so each reads 0.0.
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
		public SingleAdjustmentQuarterShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			this.adj = Helper.FmlaLiteralValue(25000.0);
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}

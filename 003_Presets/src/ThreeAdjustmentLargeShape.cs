/*
 * Stores the drawing shape, clears shape.ᜀ().ᜀ(), sets three literal values through
 * Helper.FmlaLiteralValue and finally calls SetLoadedAvLstValues with the shape.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class ThreeAdjustmentLargeShape : ShapeObject
	{
		/// <summary>
		/// There are fifty-five private guide doubles, guide1 to guide55; the constructor does not
		/// assign them, so each holds 0.0.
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
		private double	guide35;
		private double	guide36;
		private double	guide37;
		private double	guide38;
		private double	guide39;
		private double	guide40;
		private double	guide41;
		private double	guide42;
		private double	guide43;
		private double	guide44;
		private double	guide45;
		private double	guide46;
		private double	guide47;
		private double	guide48;
		private double	guide49;
		private double	guide50;
		private double	guide51;
		private double	guide52;
		private double	guide53;
		private double	guide54;
		private double	guide55;
		public ThreeAdjustmentLargeShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			// Clears before any of the three values is stored.
			this.shape.ᜀ().ᜀ().Clear();
			// adj1 is 23520.0 and adj3 is 11760.0, exactly half of it (23520 / 2 = 11760); adj2,
			// at 6600000.0, is on a far larger scale.
			this.adj1 = Helper.FmlaLiteralValue(23520.0);
			this.adj2 = Helper.FmlaLiteralValue(6600000.0);
			this.adj3 = Helper.FmlaLiteralValue(11760.0);
			// Runs only once adj1, adj2 and adj3 are all set.
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}

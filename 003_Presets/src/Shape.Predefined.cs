/*
 * Defines a family of internal ShapeObject subclasses, each of which binds itself to the Shape
 * passed to its constructor and empties that shape's path segments as it is constructed. Every
 * constructor first stores the argument in the inherited shape field, then clears
 * shape.Path.Segments, so whatever segments the Shape held are discarded. The classes with Adjust
 * in their names also write starting values into inherited members (adj, adj1 to adj5, hf, vf)
 * through Helper.FmlaLiteralValue, and only then call SetLoadedAvLstValues(shape). That order
 * matters: whatever the call writes to those members replaces the literal defaults. The private
 * double fields start at 0.0, the C# default for fields.
 */
using NorvoZo.Drawing;

namespace Presets {

	/// <summary>
	/// Plain shape, with no adjust defaults and no SetLoadedAvLstValues call; its five double
	/// fields start at 0.0.
	/// </summary>
	internal class PlainShapeOne : ShapeObject {

		double A13605;
		double A;
		double A0;
		double G0;
		double G1;

		/// <summary>
		/// Requires a non-null e whose Path is non-null. The field is assigned first and
		/// e.Path.Segments is dereferenced next, so a null there throws NullReferenceException
		/// after shape has already been set.
		/// </summary>
		public PlainShapeOne(Shape e) {
			shape = e;
			// Clearing comes right after binding, so the object starts from an empty segment list
			// whatever the Shape held before.
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// Same two-step construction as PlainShapeOne. PlainShapeTwo, Three, Four, Six and Seven each
	/// declare one XcenterXAdjusting field and nothing else.
	/// </summary>
	internal class PlainShapeTwo : ShapeObject {

		double XcenterXAdjusting;

		public PlainShapeTwo(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// Constructed exactly like PlainShapeTwo: bind, then clear segments, with no adjust defaults.
	/// </summary>
	internal class PlainShapeThree : ShapeObject {

		double XcenterXAdjusting;

		public PlainShapeThree(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// Constructed exactly like PlainShapeTwo, with the same single field.
	/// </summary>
	internal class PlainShapeFour : ShapeObject {

		double XcenterXAdjusting;

		public PlainShapeFour(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// Plain shape with six double fields; ROUNDEDADJUSTING is an ordinary private field here and
	/// receives no default, because this constructor assigns no adjust values.
	/// </summary>
	internal class PlainShapeFive : ShapeObject {

		double ROUNDEDADJUSTING;
		double A13553;
		double A;
		double A1;
		double B;
		double XXA;

		public PlainShapeFive(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// Same construction and field as PlainShapeTwo.
	/// </summary>
	internal class PlainShapeSix : ShapeObject {

		double XcenterXAdjusting;

		public PlainShapeSix(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// Same construction and field as PlainShapeTwo.
	/// </summary>
	internal class PlainShapeSeven : ShapeObject {

		double XcenterXAdjusting;

		public PlainShapeSeven(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// Declares no fields; the constructor only sets the inherited shape and clears its segments.
	/// </summary>
	internal class PlainShapeEight : ShapeObject {
		public PlainShapeEight(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// Identical in body to PlainShapeEight: no fields, bind and clear only.
	/// </summary>
	internal class PlainShapeNine : ShapeObject {
		public PlainShapeNine(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// Plain shape whose two double fields start at 0.0; no adjust defaults are written.
	/// </summary>
	internal class PlainShapeTen : ShapeObject {

		double A7200;
		double A3600;

		public PlainShapeTen(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// Plain shape with two fields, constructed like the others: bind, then clear.
	/// </summary>
	internal class PlainShapeEleven : ShapeObject {

		double A7200;
		double G0;

		public PlainShapeEleven(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// Plain shape with six fields and no adjust defaults.
	/// </summary>
	internal class PlainShapeTwelve : ShapeObject {
		double A16200;
		double A4500;
		double G0;
		double G1;
		double G4;
		double G5;

		public PlainShapeTwelve(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// Plain shape with four fields XB, YB, WR and HR, all starting at 0.0.
	/// </summary>
	internal class PlainShapeThirteen : ShapeObject {
		double XB;
		double YB;
		double WR;
		double HR;

		public PlainShapeThirteen(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// First of the adjusted shapes: one default is written to the inherited adj before the loaded
	/// values are applied.
	/// </summary>
	internal class SingleAdjustShape : ShapeObject {

		/// <summary>
		/// ADJ is a separate member from the inherited adj assigned in the constructor, because C#
		/// names are case-sensitive; this field is not set by that default.
		/// </summary>
		double ADJ;
		double G1;
		double G2;
		double G3;
		double G4;
		double G5;
		double G6;

		public SingleAdjustShape(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
			// set the default avLst values
			adj = Helper.FmlaLiteralValue(16667);
			// Runs after the default so that any value it writes to adj overrides it. Example: if
			// it writes nothing to adj, adj keeps FmlaLiteralValue(16667).
			SetLoadedAvLstValues(shape);
		}
	}

	/// <summary>
	/// Writes its single default into adj1 rather than adj, unlike SingleAdjustShape.
	/// </summary>
	internal class SingleAdjustCornerShape : ShapeObject {

		/// <summary>
		/// ADJ and VF are distinct from the inherited adj1 and vf by case, so neither is touched by
		/// the constructor.
		/// </summary>
		double ADJ;
		double VF;
		double G1;
		double G2;

		public SingleAdjustCornerShape(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
			// set the default avLst values
			adj1 = Helper.FmlaLiteralValue(12500);
			// Must follow the adj1 assignment so that loaded values win over the default of 12500.
			SetLoadedAvLstValues(shape);
		}


	}

	/// <summary>
	/// Plain shape with six T7_ fields and twenty-five G fields, none given a value at
	/// construction.
	/// </summary>
	internal class PlainShapeFourteen : ShapeObject {

		double T7_0;
		double T7_1;
		double T7_2;
		double T7_3;
		double T7_4;
		double T7_5;
		double G1;
		double G2;
		double G3;
		double G4;
		double G5;
		double G6;
		double G7;
		double G8;
		double G9;
		double G10;
		double G11;
		double G12;
		double G13;
		double G14;
		double G15;
		double G16;
		double G17;
		double G18;
		double G19;
		double G20;
		double G21;
		double G22;
		double G23;
		double G24;
		double G25;

		public PlainShapeFourteen(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// Two-adjust shape: adj1 and adj2 get different defaults before the loaded values are applied.
	/// </summary>
	internal class TwoAdjustShapeA2 : ShapeObject {

		/// <summary>
		/// ADJ1 and ADJ2 differ in case from the inherited adj1 and adj2, so they stay 0.0 when the
		/// defaults are written.
		/// </summary>
		double ADJ1;
		double ADJ2;
		double G1;
		double G2;
		double G3;
		double G4;
		double G5;
		double G6;
		double G7;
		double G8;
		double G9;
		double G10;
		double G11;
		double G12;
		double G13;
		double G14;
		double G15;
		double G16;
		double G17;
		double G18;
		double G19;
		double G20;
		double G21;
		double G22;
		double G23;
		double G24;
		double G25;
		double G26;
		double G27;
		double G28;
		double G29;
		double G30;
		double G31;
		double G32;
		double G33;
		double G34;
		double G35;
		double G36;
		double G37;
		double G38;
		double G39;
		double G40;
		double G41;
		double G42;
		double G43;
		double G44;
		double G45;
		double G46;
		double G47;
		double G48;
		double G49;
		double G50;
		double G51;
		double G52;
		double G53;
		double G54;
		double G55;
		/// <summary>
		/// XC and YC sit between G55 and G56. Declaration order has no effect on the defaults set
		/// below.
		/// </summary>
		double XC;
		double YC;
		double G56;
		double G57;
		double G58;
		double G59;
		double G60;
		double G61;
		double G62;
		double G63;
		double G64;
		double G65;
		double G66;
		double G67;
		double G68;
		double G69;
		double G70;
		double G71;
		double G72;
		double G73;
		double G74;
		double G75;
		double G76;
		double G77;
		double G78;
		double G79;
		double G80;
		double G81;
		double G82;
		double G83;
		double G84;
		double G85;
		double G86;
		double G87;
		double G88;
		double G89;
		double G90;
		double G91;
		double G92;
		double G93;
		double G94;
		double G95;
		double G96;
		double G97;
		double G98;
		double G99;
		double G100;
		double G101;
		double G102;

		public TwoAdjustShapeA2(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
			// set the default avLst values
			adj1 = Helper.FmlaLiteralValue(15000);
			adj2 = Helper.FmlaLiteralValue(3526);
			// Called last so that both adj1 and adj2 defaults are already in place; either may
			// then be replaced independently by what this call writes.
			SetLoadedAvLstValues(shape);
		}

	}

	/// <summary>
	/// Same pattern as TwoAdjustShapeA2, with its own pair of defaults and a longer run of G
	/// fields.
	/// </summary>
	internal class TwoAdjustShapeB2 : ShapeObject {

		/// <summary>
		/// Uppercase fields, distinct from the inherited adj1 and adj2 written below.
		/// </summary>
		double ADJ1;
		double ADJ2;
		double G1;
		double G2;
		double G3;
		double G4;
		double G5;
		double G6;
		double G7;
		double G8;
		double G9;
		double G10;
		double G11;
		double G12;
		double G13;
		double G14;
		double G15;
		double G16;
		double G17;
		double G18;
		double G19;
		double G20;
		double G21;
		double G22;
		double G23;
		double G24;
		double G25;
		double G26;
		double G27;
		double G28;
		double G29;
		double G30;
		double G31;
		double G32;
		double G33;
		double G34;
		double G35;
		double G36;
		double G37;
		double G38;
		double G39;
		double G40;
		double G41;
		double G42;
		double G43;
		double G44;
		double G45;
		double G46;
		double G47;
		double G48;
		double G49;
		double G50;
		double G51;
		double G52;
		double G53;
		double G54;
		double G55;
		double G56;
		double G57;
		double G58;
		double G59;
		double G60;
		double G61;
		double G62;
		double G63;
		double G64;
		double G65;
		double G66;
		double G67;
		double G68;
		double G69;
		double G70;
		double G71;
		double G72;
		double G73;
		double G74;
		double G75;
		double G76;
		double G77;
		double G78;
		double G79;
		double G80;
		double G81;
		double G82;
		double G83;
		double G84;
		double G85;
		double G86;
		double G87;
		double G88;
		double G89;
		double G90;
		double G91;
		double G92;
		double G93;
		double G94;
		double G95;
		double G96;
		double G97;
		double G98;
		double G99;
		double G100;
		double G101;
		double G102;
		double G103;
		double G104;
		double G105;
		double G106;
		double G107;
		double G108;
		double G109;
		double G110;
		double G111;
		double G112;
		double G113;
		double G114;
		double G115;
		double G116;
		double G117;
		double G118;
		double G119;
		double G120;
		double G121;
		double G122;
		double G123;
		double G124;
		double G125;
		double G126;
		double G127;
		double G128;
		double G129;
		double G130;
		double G131;
		double G132;
		double G133;
		double G134;
		double G135;
		double G136;
		double G137;
		double G138;
		double G139;
		double G140;
		double G141;
		double G142;
		double G143;
		double G144;
		double G145;
		double G146;
		double G147;
		double G148;
		double G149;
		double G150;
		double G151;
		double G152;
		double G153;
		double G154;
		double G155;
		double G156;
		double G157;
		double G158;
		double G159;
		double G160;
		double G161;
		double G162;
		double G163;
		double G164;
		double G165;
		double G166;
		double G167;
		double G168;
		double G169;
		double G170;
		double G171;
		double G172;
		double G173;
		double G174;
		double G175;
		double G176;
		double G177;
		double G178;
		double G179;
		double G180;
		double G181;
		double G182;
		double G183;
		double G184;
		double G185;
		double G186;
		double G187;
		double G188;
		double G189;
		double G190;
		double G191;
		double G192;
		double G193;
		double G194;
		double G195;
		double G196;
		double G197;
		double G198;
		double G199;
		double G200;
		double G201;
		double G202;
		double G203;
		double G204;
		double G205;
		double G206;
		double G207;
		double G208;
		double G209;
		double G210;
		double G211;
		double G212;
		double G213;
		double G214;
		double G215;
		double G216;
		double G217;
		double G218;
		double G219;
		double G220;
		double G221;
		double G222;
		double G223;
		double G224;
		double G225;
		double G226;
		double G227;
		double G228;
		double G229;
		double G230;
		double G231;
		double G232;
		double G233;
		double G234;
		double G235;
		double G236;
		double G237;
		double G238;

		public TwoAdjustShapeB2(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
			// set the default avLst values
			adj1 = Helper.FmlaLiteralValue(10000);
			adj2 = Helper.FmlaLiteralValue(1763);
			// Follows both default assignments, so loaded adj1 and adj2 values take precedence
			// over 10000 and 1763.
			SetLoadedAvLstValues(shape);
		}
	}


	/// <summary>
	/// Both adjust members receive the same default, 33333, before loaded values are applied.
	/// </summary>
	internal class ThirdsAdjustShape : ShapeObject {

		double ADJ1;
		double ADJ2;
		double G1;
		double G2;
		double G3;
		double G4;
		double G5;
		double G6;
		double G7;
		double G8;
		double G9;
		double G10;
		double G11;
		double G12;
		double G13;
		double G14;

		public ThirdsAdjustShape(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
			// set the default avLst values
			adj1 = Helper.FmlaLiteralValue(33333);
			adj2 = Helper.FmlaLiteralValue(33333);
			// Applied after the paired defaults. A value this call writes for only one member
			// leaves the other at 33333.
			SetLoadedAvLstValues(shape);
		}
	}

	/// <summary>
	/// Plain shape with ten G fields and no adjust defaults.
	/// </summary>
	internal class PlainShapeFifteen : ShapeObject {

		double G1;
		double G2;
		double G3;
		double G5;
		double G6;
		double G7;
		double G8;
		double G9;
		double G10;
		double G11;

		public PlainShapeFifteen(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// Writes defaults into the inherited hf and vf instead of adj members, and raises a Save flag
	/// next to each.
	/// </summary>
	internal class FlippedAdjustShape : ShapeObject {

		double ADJ_VALUE;
		double SX1;
		double SY1;
		double G1;
		double G2;
		double G3;
		double G4;
		double G5;
		double G6;
		double G7;
		double G8;
		double G9;
		double G10;
		double G11;
		double G12;
		double G13;
		double G14;
		double G15;
		double G16;

		public FlippedAdjustShape(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();

			// set the default avLst values
			hf = Helper.FmlaLiteralValue(102572);
			// Each flag is set right after the value it is paired with: SaveHF after hf, and
			// SaveVF after vf below.
			SaveHF = true;
			vf = Helper.FmlaLiteralValue(105210);
			SaveVF = true;

			// Runs after hf, vf and both flags are set, so anything it writes to those members
			// replaces the values above.
			SetLoadedAvLstValues(shape);
		}

	}

	/// <summary>
	/// Combines an adj default with a vf default; only SaveVF is raised here, not SaveHF.
	/// </summary>
	internal class VerticalAdjustShape : ShapeObject {

		double A0;
		double C130;
		double A;
		double C2;
		double R2;
		double H;
		double C1;
		double R1;
		double G;
		double F;
		double E;
		double D;
		double C;
		double C6;
		double R6;
		double B;
		double A1;
		double C21;
		double R21;
		double T21;

		public VerticalAdjustShape(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();

			// set the default avLst values
			adj = Helper.FmlaLiteralValue(25000);
			// vf and its flag are set after adj, but all three are in place before the loaded
			// values are applied.
			vf = Helper.FmlaLiteralValue(115470);
			SaveVF = true;

			// Loaded values are applied last, over adj, vf and SaveVF.
			SetLoadedAvLstValues(shape);
		}

	}

	/// <summary>
	/// Single-adjust shape whose adj default is 50000; its lowercase x1, y1, x3 and y3 fields are
	/// ordinary private doubles.
	/// </summary>
	internal class HalfAdjustShape : ShapeObject {


		double A1;
		double IY;
		double x1;
		double y1;
		double x3;
		double y3;


		public HalfAdjustShape(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();

			// set the default avLst values
			adj = Helper.FmlaLiteralValue(50000);
			// Follows the adj default so that a loaded adj replaces 50000.
			SetLoadedAvLstValues(shape);
		}

	}

	/// <summary>
	/// Single-adjust shape; ADJ here is separate from the inherited adj that gets 12500.
	/// </summary>
	internal class QuarterAdjustShape : ShapeObject {

		double ADJ;
		double G0;
		double G1;
		double G2;
		double G3;
		double G4;
		double G5;
		double G6;
		double G7;
		double G8;
		double G9;

		public QuarterAdjustShape(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();

			// set the default avLst values
			adj = Helper.FmlaLiteralValue(12500);
			// Applied after the default so loaded values take precedence.
			SetLoadedAvLstValues(shape);
		}
	}

	/// <summary>
	/// Plain shape with G9 to G16 only, and no adjust defaults.
	/// </summary>
	internal class PlainShapeSixteen : ShapeObject {
		double G9;
		double G10;
		double G11;
		double G12;
		double G13;
		double G14;
		double G15;
		double G16;

		public PlainShapeSixteen(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
		}
	}

	/// <summary>
	/// Plain shape, constructed by binding and clearing only; its fields start at 0.0.
	/// </summary>
	internal class PlainShapeSeventeen : ShapeObject {

		double DY1;
		double H1;
		double H2;
		double G8;
		double G9;
		double G6;
		double G7;
		double G10;
		double G11;
		double G12;
		double G13;

		public PlainShapeSeventeen(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();

		}
	}

	/// <summary>
	/// Two-adjust shape: adj1 and adj2 both default to 50000. A1 and A2 are separate fields, not
	/// the adjust members.
	/// </summary>
	internal class TwoHalfAdjustShape : ShapeObject {

		double A1;
		double A2;
		double ANGLE;
		double G1;
		double G2;
		double G3;
		double G4;
		double G5;
		double G6;
		double G7;

		public TwoHalfAdjustShape(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
			// set the default avLst values
			adj1 = Helper.FmlaLiteralValue(50000);
			adj2 = Helper.FmlaLiteralValue(50000);
			// Runs after both defaults, so it can replace either one.
			SetLoadedAvLstValues(shape);
		}

	}

	/// <summary>
	/// Four adjust members get defaults: the first three share 25000 and adj4 differs.
	/// </summary>
	internal class FourAdjustShapeA : ShapeObject {

		double DX1;
		double DX2;
		double DY1;
		double DY2;
		double G1;
		double G2;
		double B1;
		double B2;
		double C0X1;
		double C0X2;
		double C0Y1;
		double C0Y2;
		double B3;
		double B4;
		double C1X1;
		double C1X2;
		double C1Y1;
		double C1Y2;
		double G3;

		public FourAdjustShapeA(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
			// set the default avLst values
			adj1 = Helper.FmlaLiteralValue(25000);
			adj2 = Helper.FmlaLiteralValue(25000);
			adj3 = Helper.FmlaLiteralValue(25000);
			adj4 = Helper.FmlaLiteralValue(64977);
			// Applied after all four defaults; any member it does not write keeps its literal
			// above.
			SetLoadedAvLstValues(shape);
		}
	}

	/// <summary>
	/// Sets adj1 and adj2 defaults but declares no ADJ-style fields of its own, only G1 to G14.
	/// </summary>
	internal class TwoAdjustShapeC : ShapeObject {

		double G1;
		double G2;
		double G3;
		double G4;
		double G5;
		double G6;
		double G7;
		double G8;
		double G9;
		double G10;
		double G11;
		double G12;
		double G13;
		double G14;

		public TwoAdjustShapeC(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
			// set the default avLst values
			adj1 = Helper.FmlaLiteralValue(8333);
			adj2 = Helper.FmlaLiteralValue(50000);
			// Follows the two defaults so loaded values override them.
			SetLoadedAvLstValues(shape);
		}
	}

	/// <summary>
	/// Single-adjust shape whose default goes into the inherited adj; OUTERADJUSTING is a separate
	/// private field.
	/// </summary>
	internal class EighthAdjustShape : ShapeObject {

		double OUTERADJUSTING;
		double G1;
		double G2;
		double G3;
		double G4;
		double G5;
		double G6;
		double G7;
		double G8;

		public EighthAdjustShape(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
			// set the default avLst values
			adj = Helper.FmlaLiteralValue(8333);
			// Applied after the adj default.
			SetLoadedAvLstValues(shape);
		}
	}

	/// <summary>
	/// The only class here that sets five adjust defaults; adj1 and adj5 share 12500.
	/// </summary>
	internal class FiveAdjustShape : ShapeObject {
		double RELPEN;
		double DX2;
		double DX3;
		double DX4;
		double TOP13;
		double TOP11;
		double TOP12;
		double G1;
		double G2;
		double G3;
		double G4;
		double G5;
		double G6;
		double G7;
		double G8;
		double G9;
		double G10;
		double G11;
		double G12;
		double G13;
		double G14;
		double G15;
		double G16;
		double G17;
		double G18;
		double G19;
		double G20;
		double G21;
		double G22;
		double G23;
		double G24;
		double G25;
		double G26;
		double G27;
		double G28;
		double G29;
		double G30;
		double G31;
		double G32;
		double G33;
		double G34;
		double G35;
		double G36;
		double G37;
		double G38;
		double G39;
		double G40;
		double G41;
		double G42;
		double G43;
		double G44;
		double G45;
		double G46;
		double G47;
		double G48;
		double G49;
		double G50;
		double G51;
		double G52;
		double G53;
		double G54;
		double G55;
		double G56;
		double G57;
		double G58;
		double G59;
		double G60;
		double G61;
		double G62;
		double G63;
		double G64;
		double G65;
		double G66;
		double G67;
		double G68;
		double G69;
		double G70;
		double G71;
		double G72;
		double G73;
		double G74;
		double G75;
		double G76;
		double G77;
		double G78;
		double G79;
		double G80;
		double G81;
		double G82;
		double G83;
		double G84;
		double G85;
		double G86;
		double G87;
		double G88;
		double G89;
		double G90;
		double G91;
		double G92;
		double G93;
		double G94;
		double G95;
		double G96;
		double G97;
		double G98;
		double G99;
		double G100;
		double G101;
		double G102;
		double G103;
		double G104;
		double G105;
		double G106;
		double G107;
		double G108;
		double G109;
		double G110;
		double G111;
		double G112;
		double G113;
		double G114;
		double G115;
		double G116;
		double G117;
		double G118;
		double G119;
		double G120;
		double G121;
		double G122;
		double G123;
		double G124;
		double G125;
		double G126;
		double G127;
		double G128;
		double G129;
		double G130;
		double G131;
		double G132;
		double G133;
		double G134;
		double G135;
		double G136;
		double G137;
		double G138;
		double G139;
		double G140;
		double G141;
		double G142;
		double G143;
		double G144;
		double G145;
		double G146;
		double G147;
		double G148;
		double G149;
		double G150;
		double G151;
		double G152;
		double G153;
		double G154;
		double G155;
		double G156;
		double G157;
		double G158;
		double G159;
		double G160;
		double G161;
		double G162;
		double G163;
		double G164;
		double G165;
		double G166;
		double G167;
		double G168;
		double G169;
		double G170;
		double G171;
		double G172;
		double G173;
		double G174;
		double G175;
		double G176;
		double G177;
		double G178;
		double G179;
		double G180;
		double G181;
		double G182;
		double G183;
		double G184;
		double G185;
		double G186;
		double G187;
		double G188;
		double G189;
		double G190;
		double G191;
		double G192;
		double G193;
		double G194;
		double G195;
		double G196;

		public FiveAdjustShape(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();
			// set the default avLst values
			adj1 = Helper.FmlaLiteralValue(12500);
			// adj2 and adj3 receive values of equal magnitude and opposite sign.
			adj2 = Helper.FmlaLiteralValue(-1142319);
			adj3 = Helper.FmlaLiteralValue(1142319);
			adj4 = Helper.FmlaLiteralValue(10800000);
			adj5 = Helper.FmlaLiteralValue(12500);
			// Runs after all five defaults, so each loaded value it writes replaces the matching
			// literal.
			SetLoadedAvLstValues(shape);
		}
	}

	/// <summary>
	/// Two-adjust shape with defaults 50000 and 20000; A1, A2 and VROUND are separate private
	/// fields.
	/// </summary>
	internal class TwoAdjustShapeD : ShapeObject {

		double A1;
		double A2;
		double VROUND;
		double G1;
		double G2;
		double G3;
		double G4;
		double G5;
		double G6;
		double G7;
		double G8;

		public TwoAdjustShapeD(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();

			// set the default avLst values
			adj1 = Helper.FmlaLiteralValue(50000);
			adj2 = Helper.FmlaLiteralValue(20000);

			// Follows both defaults so loaded values take precedence.
			SetLoadedAvLstValues(shape);
		}
	}

	/// <summary>
	/// Four-adjust shape: adj1 and adj2 share 25000, adj3 gets 12500 and adj4 48123. Uppercase ADJ1
	/// to ADJ4 stay distinct from these.
	/// </summary>
	internal class FourAdjustShapeB : ShapeObject {

		double ADJ1;
		double ADJ2;
		double ADJ3;
		double ADJ4;
		double G1;
		double G2;
		double XA;
		double XB;
		double G3;
		double G4;
		double G5;
		double G6;
		double G7;
		double G8;
		double G9;
		double G10;
		double G11;
		double G12;
		double G13;
		double G14;

		public FourAdjustShapeB(Shape e) {
			shape = e;
			shape.Path.Segments.Clear();

			// set the default avLst values
			adj1 = Helper.FmlaLiteralValue(25000);
			adj2 = Helper.FmlaLiteralValue(25000);
			adj3 = Helper.FmlaLiteralValue(12500);
			adj4 = Helper.FmlaLiteralValue(48123);

			// Last step of construction: loaded values are applied over the four defaults, just as
			// in every other adjusted class here.
			SetLoadedAvLstValues(shape);
		}

	}
}

// Stands in for AutoCAD: the dimension variables shared by dimension styles and dimensions.
using Autodesk.AutoCAD.Colors;

namespace Autodesk.AutoCAD.DatabaseServices
{
    public class DimStyleTable : SymbolTable { }

    public class DimStyleTableRecord : SymbolTableRecord
    {
        public int Dimadec { get; set; } = 0;
        public bool Dimalt { get; set; }
        public int Dimaltd { get; set; } = 2;
        public double Dimaltf { get; set; } = 25.4;
        public double Dimaltrnd { get; set; }
        public int Dimalttd { get; set; } = 2;
        public int Dimalttz { get; set; } = 0;
        public int Dimaltu { get; set; } = 2;
        public int Dimaltz { get; set; } = 0;
        public string Dimapost { get; set; } = "";
        public int Dimarcsym { get; set; } = 0;
        public double Dimasz { get; set; } = 2.5;
        public int Dimatfit { get; set; } = 3;
        public int Dimaunit { get; set; } = 0;
        public int Dimazin { get; set; } = 0;
        public ObjectId Dimblk { get; set; }
        public ObjectId Dimblk1 { get; set; }
        public ObjectId Dimblk2 { get; set; }
        public double Dimcen { get; set; } = 2.5;
        public Color Dimclrd { get; set; } = Color.FromColorIndex(ColorMethod.ByBlock, 0);
        public Color Dimclre { get; set; } = Color.FromColorIndex(ColorMethod.ByBlock, 0);
        public Color Dimclrt { get; set; } = Color.FromColorIndex(ColorMethod.ByBlock, 0);
        public int Dimdec { get; set; } = 2;
        public double Dimdle { get; set; }
        public double Dimdli { get; set; } = 3.75;
        public char Dimdsep { get; set; } = ',';
        public double Dimexe { get; set; } = 1.25;
        public double Dimexo { get; set; } = 0.625;
        public int Dimfrac { get; set; } = 0;
        public double Dimfxlen { get; set; } = 1;
        public bool DimfxlenOn { get; set; }
        public double Dimgap { get; set; } = 0.625;
        public double Dimjogang { get; set; } = 0.785398163397448;
        public int Dimjust { get; set; } = 0;
        public ObjectId Dimldrblk { get; set; }
        public double Dimlfac { get; set; } = 1;
        public bool Dimlim { get; set; }
        public ObjectId Dimltex1 { get; set; }
        public ObjectId Dimltex2 { get; set; }
        public ObjectId Dimltype { get; set; }
        public int Dimlunit { get; set; } = 2;
        public LineWeight Dimlwd { get; set; } = LineWeight.ByBlock;
        public LineWeight Dimlwe { get; set; } = LineWeight.ByBlock;
        public string Dimpost { get; set; } = "";
        public double Dimrnd { get; set; }
        public bool Dimsah { get; set; }
        public double Dimscale { get; set; } = 1;
        public bool Dimsd1 { get; set; }
        public bool Dimsd2 { get; set; }
        public bool Dimse1 { get; set; }
        public bool Dimse2 { get; set; }
        public bool Dimsoxd { get; set; }
        public int Dimtad { get; set; } = 1;
        public int Dimtdec { get; set; } = 2;
        public double Dimtfac { get; set; } = 1;
        public int Dimtfill { get; set; } = 0;
        public Color Dimtfillclr { get; set; } = Color.FromColorIndex(ColorMethod.ByBlock, 0);
        public bool Dimtih { get; set; } = false;
        public bool Dimtix { get; set; }
        public double Dimtm { get; set; }
        public int Dimtmove { get; set; } = 0;
        public bool Dimtofl { get; set; } = true;
        public bool Dimtoh { get; set; } = false;
        public bool Dimtol { get; set; }
        public int Dimtolj { get; set; } = 1;
        public double Dimtp { get; set; }
        public ObjectId Dimtxsty { get; set; }
        public double Dimtxt { get; set; } = 2.5;
        public int Dimtzin { get; set; } = 8;
        public int Dimzin { get; set; } = 8;
        public bool Dimupt { get; set; }
        public double Dimtvp { get; set; }
        public string DimBlockName => Dimblk.Obj is BlockTableRecord b ? b.Name : "";
        /// <summary>
        /// Always false in this stub, whereas AutoCAD reports whether the style has been changed in
        /// a way that requires the dimensions using it to be recomputed.
        /// </summary>
        public bool IsModifiedForRecompute => false;
        public ObjectId Dimtxtsty => Dimtxsty;
        public void CopyFrom(DimStyleTableRecord other) { foreach (var p in typeof(DimStyleTableRecord).GetProperties()) if (p.CanWrite && p.DeclaringType == typeof(DimStyleTableRecord) && p.Name.StartsWith("Dim") && p.Name != "DimClrD" && p.Name != "DimClrE" && p.Name != "DimClrT" && p.Name != "DimTFillClr") p.SetValue(this, p.GetValue(other)); }
    }

    public abstract partial class Dimension
    {
        /// <summary>
        /// Each variable here is a plain stored property with its own initial value and never reads
        /// the dimension's style. In AutoCAD, a dimension variable that has not been set follows
        /// the dimension style, and setting one records an override on that dimension.
        /// </summary>
        public int Dimadec { get; set; } = 0;
        public bool Dimalt { get; set; }
        public int Dimaltd { get; set; } = 2;
        public double Dimaltf { get; set; } = 25.4;
        public double Dimaltrnd { get; set; }
        public int Dimalttd { get; set; } = 2;
        public int Dimalttz { get; set; } = 0;
        public int Dimaltu { get; set; } = 2;
        public int Dimaltz { get; set; } = 0;
        public string Dimapost { get; set; } = "";
        public int Dimarcsym { get; set; } = 0;
        public double Dimasz { get; set; } = 2.5;
        public int Dimatfit { get; set; } = 3;
        public int Dimaunit { get; set; } = 0;
        public int Dimazin { get; set; } = 0;
        public ObjectId Dimblk { get; set; }
        public ObjectId Dimblk1 { get; set; }
        public ObjectId Dimblk2 { get; set; }
        public double Dimcen { get; set; } = 2.5;
        public Color Dimclrd { get; set; } = Color.FromColorIndex(ColorMethod.ByBlock, 0);
        public Color Dimclre { get; set; } = Color.FromColorIndex(ColorMethod.ByBlock, 0);
        public Color Dimclrt { get; set; } = Color.FromColorIndex(ColorMethod.ByBlock, 0);
        public int Dimdec { get; set; } = 2;
        public double Dimdle { get; set; }
        public double Dimdli { get; set; } = 3.75;
        public char Dimdsep { get; set; } = ',';
        public double Dimexe { get; set; } = 1.25;
        public double Dimexo { get; set; } = 0.625;
        public int Dimfrac { get; set; } = 0;
        public double Dimfxlen { get; set; } = 1;
        public bool DimfxlenOn { get; set; }
        public double Dimgap { get; set; } = 0.625;
        public double Dimjogang { get; set; } = 0.785398163397448;
        public int Dimjust { get; set; } = 0;
        public ObjectId Dimldrblk { get; set; }
        public double Dimlfac { get; set; } = 1;
        public bool Dimlim { get; set; }
        public ObjectId Dimltex1 { get; set; }
        public ObjectId Dimltex2 { get; set; }
        public ObjectId Dimltype { get; set; }
        public int Dimlunit { get; set; } = 2;
        public LineWeight Dimlwd { get; set; } = LineWeight.ByBlock;
        public LineWeight Dimlwe { get; set; } = LineWeight.ByBlock;
        public string Dimpost { get; set; } = "";
        public double Dimrnd { get; set; }
        public bool Dimsah { get; set; }
        public double Dimscale { get; set; } = 1;
        public bool Dimsd1 { get; set; }
        public bool Dimsd2 { get; set; }
        public bool Dimse1 { get; set; }
        public bool Dimse2 { get; set; }
        public bool Dimsoxd { get; set; }
        public int Dimtad { get; set; } = 1;
        public int Dimtdec { get; set; } = 2;
        public double Dimtfac { get; set; } = 1;
        public int Dimtfill { get; set; } = 0;
        public Color Dimtfillclr { get; set; } = Color.FromColorIndex(ColorMethod.ByBlock, 0);
        public bool Dimtih { get; set; } = false;
        public bool Dimtix { get; set; }
        public double Dimtm { get; set; }
        public int Dimtmove { get; set; } = 0;
        public bool Dimtofl { get; set; } = true;
        public bool Dimtoh { get; set; } = false;
        public bool Dimtol { get; set; }
        public int Dimtolj { get; set; } = 1;
        public double Dimtp { get; set; }
        public ObjectId Dimtxsty { get; set; }
        public double Dimtxt { get; set; } = 2.5;
        public int Dimtzin { get; set; } = 8;
        public int Dimzin { get; set; } = 8;
        public bool Dimupt { get; set; }
        public double Dimtvp { get; set; }
    }
}

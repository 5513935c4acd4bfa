// Stands in for AutoCAD: Autodesk.AutoCAD.Geometry (points, vectors, matrices with real arithmetic).
using System;
using System.Collections.Generic;
using System.Globalization;

namespace Autodesk.AutoCAD.Geometry
{
    public struct Tolerance
    {
        public Tolerance(double equalVector, double equalPoint) { EqualVector = equalVector; EqualPoint = equalPoint; }
        public double EqualVector { get; }
        public double EqualPoint { get; }
        public static Tolerance Global { get; set; } = new Tolerance(1e-12, 1e-10);
    }

    public struct Point2d : IFormattable
    {
        public Point2d(double x, double y) { X = x; Y = y; }
        public Point2d(double[] xy) { X = xy[0]; Y = xy[1]; }
        public double X { get; }
        public double Y { get; }
        public static Point2d Origin => new Point2d(0, 0);
        public double this[int i] => i == 0 ? X : Y;
        public double[] ToArray() => new[] { X, Y };
        public double GetDistanceTo(Point2d p) => Math.Sqrt((p.X - X) * (p.X - X) + (p.Y - Y) * (p.Y - Y));
        public Vector2d GetVectorTo(Point2d p) => new Vector2d(p.X - X, p.Y - Y);
        public Vector2d GetAsVector() => new Vector2d(X, Y);
        public Point2d Add(Vector2d v) => new Point2d(X + v.X, Y + v.Y);
        public Point2d Subtract(Vector2d v) => new Point2d(X - v.X, Y - v.Y);
        public Point2d TransformBy(Matrix2d m) => m.Apply(this);
        public Point2d RotateBy(double angle, Point2d center)
        {
            double c = Math.Cos(angle), s = Math.Sin(angle), dx = X - center.X, dy = Y - center.Y;
            return new Point2d(center.X + dx * c - dy * s, center.Y + dx * s + dy * c);
        }
        public Point2d Mirror(Line2d line) { var m = Matrix2d.Mirroring(line); return m.Apply(this); }
        public Point2d ScaleBy(double f, Point2d c) => new Point2d(c.X + (X - c.X) * f, c.Y + (Y - c.Y) * f);
        public bool IsEqualTo(Point2d p) => IsEqualTo(p, Tolerance.Global);
        public bool IsEqualTo(Point2d p, Tolerance t) => GetDistanceTo(p) <= t.EqualPoint;
        public Point3d Convert3d() => new Point3d(X, Y, 0);
        public static Point2d operator +(Point2d p, Vector2d v) => p.Add(v);
        public static Point2d operator -(Point2d p, Vector2d v) => p.Subtract(v);
        public static Vector2d operator -(Point2d a, Point2d b) => new Vector2d(a.X - b.X, a.Y - b.Y);
        public static Point2d operator *(Matrix2d m, Point2d p) => m.Apply(p);
        public static bool operator ==(Point2d a, Point2d b) => a.X == b.X && a.Y == b.Y;
        public static bool operator !=(Point2d a, Point2d b) => !(a == b);
        public override bool Equals(object o) => o is Point2d p && p == this;
        public override int GetHashCode() => X.GetHashCode() ^ (Y.GetHashCode() * 31);
        public override string ToString() => ToString(null, CultureInfo.InvariantCulture);
        public string ToString(IFormatProvider p) => ToString(null, p);
        public string ToString(string f, IFormatProvider p) => "(" + X.ToString(f, p) + "," + Y.ToString(f, p) + ")";
    }

    public struct Vector2d : IFormattable
    {
        public Vector2d(double x, double y) { X = x; Y = y; }
        public Vector2d(double[] xy) { X = xy[0]; Y = xy[1]; }
        public double X { get; }
        public double Y { get; }
        public static Vector2d XAxis => new Vector2d(1, 0);
        public static Vector2d YAxis => new Vector2d(0, 1);
        public double this[int i] => i == 0 ? X : Y;
        public double Length => Math.Sqrt(X * X + Y * Y);
        public double LengthSqrd => X * X + Y * Y;
        public double Angle { get { var a = Math.Atan2(Y, X); return a < 0 ? a + 2 * Math.PI : a; } }
        public Vector2d GetNormal() { var l = Length; return l == 0 ? this : new Vector2d(X / l, Y / l); }
        /// <summary>
        /// The tolerance argument is ignored here and the plain GetNormal runs, whereas AutoCAD
        /// uses the given tolerance when normalizing.
        /// </summary>
        public Vector2d GetNormal(Tolerance t) => GetNormal();
        public Vector2d GetPerpendicularVector() => new Vector2d(-Y, X);
        public Vector2d Negate() => new Vector2d(-X, -Y);
        public double DotProduct(Vector2d v) => X * v.X + Y * v.Y;
        public double GetAngleTo(Vector2d v)
        {
            double d = Length * v.Length; if (d == 0) return 0;
            return Math.Acos(Math.Max(-1, Math.Min(1, DotProduct(v) / d)));
        }
        public Vector2d RotateBy(double a) => new Vector2d(X * Math.Cos(a) - Y * Math.Sin(a), X * Math.Sin(a) + Y * Math.Cos(a));
        public Vector2d MultiplyBy(double f) => new Vector2d(X * f, Y * f);
        public Vector2d DivideBy(double f) => new Vector2d(X / f, Y / f);
        public bool IsZeroLength() => Length <= Tolerance.Global.EqualVector;
        public bool IsParallelTo(Vector2d v) => Math.Abs(X * v.Y - Y * v.X) <= 1e-10 * Math.Max(1, Length * v.Length);
        public bool IsCodirectionalTo(Vector2d v) => IsParallelTo(v) && DotProduct(v) > 0;
        public bool IsEqualTo(Vector2d v) => (this - v).Length <= Tolerance.Global.EqualVector;
        public Vector3d Convert3d() => new Vector3d(X, Y, 0);
        public double[] ToArray() => new[] { X, Y };
        public static Vector2d operator +(Vector2d a, Vector2d b) => new Vector2d(a.X + b.X, a.Y + b.Y);
        public static Vector2d operator -(Vector2d a, Vector2d b) => new Vector2d(a.X - b.X, a.Y - b.Y);
        public static Vector2d operator -(Vector2d a) => a.Negate();
        public static Vector2d operator *(Vector2d a, double f) => a.MultiplyBy(f);
        public static Vector2d operator *(double f, Vector2d a) => a.MultiplyBy(f);
        public static Vector2d operator /(Vector2d a, double f) => a.DivideBy(f);
        public static bool operator ==(Vector2d a, Vector2d b) => a.X == b.X && a.Y == b.Y;
        public static bool operator !=(Vector2d a, Vector2d b) => !(a == b);
        public override bool Equals(object o) => o is Vector2d p && p == this;
        public override int GetHashCode() => X.GetHashCode() ^ (Y.GetHashCode() * 31);
        public override string ToString() => ToString(null, CultureInfo.InvariantCulture);
        public string ToString(string f, IFormatProvider p) => "(" + X.ToString(f, p) + "," + Y.ToString(f, p) + ")";
    }

    public struct Point3d : IFormattable
    {
        public Point3d(double x, double y, double z) { X = x; Y = y; Z = z; }
        public Point3d(double[] xyz) { X = xyz[0]; Y = xyz[1]; Z = xyz.Length > 2 ? xyz[2] : 0; }
        public Point3d(Plane plane, Point2d p) { var q = plane.PointOf(p); X = q.X; Y = q.Y; Z = q.Z; }
        public double X { get; }
        public double Y { get; }
        public double Z { get; }
        public static Point3d Origin => new Point3d(0, 0, 0);
        public double this[int i] => i == 0 ? X : i == 1 ? Y : Z;
        public double[] ToArray() => new[] { X, Y, Z };
        public double DistanceTo(Point3d p) => Math.Sqrt((p.X - X) * (p.X - X) + (p.Y - Y) * (p.Y - Y) + (p.Z - Z) * (p.Z - Z));
        public Vector3d GetVectorTo(Point3d p) => new Vector3d(p.X - X, p.Y - Y, p.Z - Z);
        public Vector3d GetAsVector() => new Vector3d(X, Y, Z);
        public Point3d Add(Vector3d v) => new Point3d(X + v.X, Y + v.Y, Z + v.Z);
        public Point3d Subtract(Vector3d v) => new Point3d(X - v.X, Y - v.Y, Z - v.Z);
        public Point3d TransformBy(Matrix3d m) => m.Apply(this);
        public Point3d RotateBy(double angle, Vector3d axis, Point3d center) => TransformBy(Matrix3d.Rotation(angle, axis, center));
        public Point3d ScaleBy(double f, Point3d c) => new Point3d(c.X + (X - c.X) * f, c.Y + (Y - c.Y) * f, c.Z + (Z - c.Z) * f);
        public Point3d Mirror(Plane p) => TransformBy(Matrix3d.Mirroring(p));
        public Point3d MultiplyBy(double f) => new Point3d(X * f, Y * f, Z * f);
        public Point3d DivideBy(double f) => new Point3d(X / f, Y / f, Z / f);
        public Point3d OrthoProject(Plane p) => p.ClosestPointTo(this);
        public Point3d Project(Plane p, Vector3d dir)
        {
            double den = dir.DotProduct(p.Normal); if (Math.Abs(den) < 1e-15) return OrthoProject(p);
            double t = p.PointOnPlane.GetVectorTo(this).DotProduct(p.Normal) / den; return Subtract(dir * t);
        }
        public Point2d Convert2d(Plane p) => p.ParamOf(this);
        public bool IsEqualTo(Point3d p) => IsEqualTo(p, Tolerance.Global);
        public bool IsEqualTo(Point3d p, Tolerance t) => DistanceTo(p) <= t.EqualPoint;
        public static Point3d operator +(Point3d p, Vector3d v) => p.Add(v);
        public static Point3d operator -(Point3d p, Vector3d v) => p.Subtract(v);
        public static Vector3d operator -(Point3d a, Point3d b) => new Vector3d(a.X - b.X, a.Y - b.Y, a.Z - b.Z);
        public static Point3d operator *(Matrix3d m, Point3d p) => m.Apply(p);
        public static Point3d operator *(Point3d p, double f) => p.MultiplyBy(f);
        public static Point3d operator *(double f, Point3d p) => p.MultiplyBy(f);
        public static Point3d operator /(Point3d p, double f) => p.DivideBy(f);
        public static bool operator ==(Point3d a, Point3d b) => a.X == b.X && a.Y == b.Y && a.Z == b.Z;
        public static bool operator !=(Point3d a, Point3d b) => !(a == b);
        public override bool Equals(object o) => o is Point3d p && p == this;
        public override int GetHashCode() => X.GetHashCode() ^ (Y.GetHashCode() * 31) ^ (Z.GetHashCode() * 17);
        public override string ToString() => ToString(null, CultureInfo.InvariantCulture);
        public string ToString(IFormatProvider p) => ToString(null, p);
        public string ToString(string f, IFormatProvider p) => "(" + X.ToString(f, p) + "," + Y.ToString(f, p) + "," + Z.ToString(f, p) + ")";
    }

    public struct Vector3d : IFormattable
    {
        public Vector3d(double x, double y, double z) { X = x; Y = y; Z = z; }
        public Vector3d(double[] xyz) { X = xyz[0]; Y = xyz[1]; Z = xyz.Length > 2 ? xyz[2] : 0; }
        public Vector3d(Plane plane, Vector2d v) { var q = plane.XAxis * v.X + plane.YAxis * v.Y; X = q.X; Y = q.Y; Z = q.Z; }
        public double X { get; }
        public double Y { get; }
        public double Z { get; }
        public static Vector3d XAxis => new Vector3d(1, 0, 0);
        public static Vector3d YAxis => new Vector3d(0, 1, 0);
        public static Vector3d ZAxis => new Vector3d(0, 0, 1);
        public double this[int i] => i == 0 ? X : i == 1 ? Y : Z;
        public double[] ToArray() => new[] { X, Y, Z };
        public double Length => Math.Sqrt(X * X + Y * Y + Z * Z);
        public double LengthSqrd => X * X + Y * Y + Z * Z;
        public Vector3d GetNormal() { var l = Length; return l == 0 ? this : new Vector3d(X / l, Y / l, Z / l); }
        /// <summary>
        /// The tolerance argument is ignored here and the plain GetNormal runs, whereas AutoCAD
        /// uses the given tolerance when normalizing.
        /// </summary>
        public Vector3d GetNormal(Tolerance t) => GetNormal();
        public Vector3d Negate() => new Vector3d(-X, -Y, -Z);
        public double DotProduct(Vector3d v) => X * v.X + Y * v.Y + Z * v.Z;
        public Vector3d CrossProduct(Vector3d v) => new Vector3d(Y * v.Z - Z * v.Y, Z * v.X - X * v.Z, X * v.Y - Y * v.X);
        public Vector3d MultiplyBy(double f) => new Vector3d(X * f, Y * f, Z * f);
        public Vector3d DivideBy(double f) => new Vector3d(X / f, Y / f, Z / f);
        public Vector3d Add(Vector3d v) => this + v;
        public Vector3d Subtract(Vector3d v) => this - v;
        public Vector3d TransformBy(Matrix3d m) => m.ApplyVector(this);
        public Vector3d RotateBy(double angle, Vector3d axis) => TransformBy(Matrix3d.Rotation(angle, axis, Point3d.Origin));
        public Vector3d Mirror(Vector3d normalToPlane) => TransformBy(Matrix3d.Mirroring(new Plane(Point3d.Origin, normalToPlane)));
        public Vector3d GetPerpendicularVector()
        {
            var a = Math.Abs(X) < 0.9 ? XAxis : YAxis; return CrossProduct(a).GetNormal();
        }
        public double GetAngleTo(Vector3d v)
        {
            double d = Length * v.Length; if (d == 0) return 0;
            return Math.Acos(Math.Max(-1, Math.Min(1, DotProduct(v) / d)));
        }
        public double GetAngleTo(Vector3d v, Vector3d reference)
        {
            double a = GetAngleTo(v);
            return CrossProduct(v).DotProduct(reference) < 0 ? 2 * Math.PI - a : a;
        }
        public Vector2d Convert2d(Plane p) => new Vector2d(DotProduct(p.XAxis), DotProduct(p.YAxis));
        public Vector3d OrthoProject(Vector3d planeNormal) { var n = planeNormal.GetNormal(); return this - n * DotProduct(n); }
        public bool IsZeroLength() => Length <= Tolerance.Global.EqualVector;
        public bool IsParallelTo(Vector3d v) => CrossProduct(v).Length <= 1e-10 * Math.Max(1, Length * v.Length);
        /// <summary>
        /// The tolerance argument is ignored; the test always uses the fixed relative bound of
        /// IsParallelTo(v), whereas AutoCAD compares within the tolerance passed in.
        /// </summary>
        public bool IsParallelTo(Vector3d v, Tolerance t) => IsParallelTo(v);
        public bool IsCodirectionalTo(Vector3d v) => IsParallelTo(v) && DotProduct(v) > 0;
        public bool IsPerpendicularTo(Vector3d v) => Math.Abs(DotProduct(v)) <= 1e-10 * Math.Max(1, Length * v.Length);
        public bool IsUnitLength() => Math.Abs(Length - 1) <= 1e-10;
        public bool IsEqualTo(Vector3d v) => (this - v).Length <= Tolerance.Global.EqualVector;
        public bool IsEqualTo(Vector3d v, Tolerance t) => (this - v).Length <= t.EqualVector;
        public static Vector3d operator +(Vector3d a, Vector3d b) => new Vector3d(a.X + b.X, a.Y + b.Y, a.Z + b.Z);
        public static Vector3d operator -(Vector3d a, Vector3d b) => new Vector3d(a.X - b.X, a.Y - b.Y, a.Z - b.Z);
        public static Vector3d operator -(Vector3d a) => a.Negate();
        public static Vector3d operator *(Vector3d a, double f) => a.MultiplyBy(f);
        public static Vector3d operator *(double f, Vector3d a) => a.MultiplyBy(f);
        public static Vector3d operator *(Matrix3d m, Vector3d v) => m.ApplyVector(v);
        public static Vector3d operator /(Vector3d a, double f) => a.DivideBy(f);
        public static bool operator ==(Vector3d a, Vector3d b) => a.X == b.X && a.Y == b.Y && a.Z == b.Z;
        public static bool operator !=(Vector3d a, Vector3d b) => !(a == b);
        public override bool Equals(object o) => o is Vector3d p && p == this;
        public override int GetHashCode() => X.GetHashCode() ^ (Y.GetHashCode() * 31) ^ (Z.GetHashCode() * 17);
        public override string ToString() => ToString(null, CultureInfo.InvariantCulture);
        public string ToString(string f, IFormatProvider p) => "(" + X.ToString(f, p) + "," + Y.ToString(f, p) + "," + Z.ToString(f, p) + ")";
    }

    public struct Scale3d
    {
        public Scale3d(double f) { X = Y = Z = f; }
        public Scale3d(double x, double y, double z) { X = x; Y = y; Z = z; }
        public Scale3d(double[] f) { X = f[0]; Y = f[1]; Z = f[2]; }
        public double X { get; }
        public double Y { get; }
        public double Z { get; }
        public static Scale3d Identity => new Scale3d(1);
        public double this[int i] => i == 0 ? X : i == 1 ? Y : Z;
        public double[] ToArray() => new[] { X, Y, Z };
        public bool IsProportional() => X == Y && Y == Z;
        public Scale3d MultiplyBy(double f) => new Scale3d(X * f, Y * f, Z * f);
        public static Scale3d operator *(Scale3d s, double f) => s.MultiplyBy(f);
        public static Scale3d operator *(double f, Scale3d s) => s.MultiplyBy(f);
        public static bool operator ==(Scale3d a, Scale3d b) => a.X == b.X && a.Y == b.Y && a.Z == b.Z;
        public static bool operator !=(Scale3d a, Scale3d b) => !(a == b);
        public override bool Equals(object o) => o is Scale3d s && s == this;
        public override int GetHashCode() => X.GetHashCode() ^ Y.GetHashCode() ^ Z.GetHashCode();
        public override string ToString() => "(" + X.ToString(CultureInfo.InvariantCulture) + "," + Y.ToString(CultureInfo.InvariantCulture) + "," + Z.ToString(CultureInfo.InvariantCulture) + ")";
    }

    /// <summary>4x4 affine matrix, row-major, acting on column vectors.</summary>
    public struct Matrix3d
    {
        readonly double[] m;
        public Matrix3d(double[] data) { m = (double[])data.Clone(); }
        double[] M => m ?? new double[] { 1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1 };
        public double this[int row, int col] => M[row * 4 + col];
        public static Matrix3d Identity => new Matrix3d(new double[] { 1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1 });
        /// <summary>
        /// IsUniscaledOrtho always returns true in this stub, whatever the matrix holds; AutoCAD
        /// instead tests whether the matrix is orthogonal with one uniform scale, so callers that
        /// branch on it never take the non-uniform path here.
        /// </summary>
        public bool IsUniscaledOrtho() => true;
        public double[] ToArray() => (double[])M.Clone();
        public Point3d Apply(Point3d p)
        {
            var a = M; return new Point3d(a[0] * p.X + a[1] * p.Y + a[2] * p.Z + a[3], a[4] * p.X + a[5] * p.Y + a[6] * p.Z + a[7], a[8] * p.X + a[9] * p.Y + a[10] * p.Z + a[11]);
        }
        public Vector3d ApplyVector(Vector3d p)
        {
            var a = M; return new Vector3d(a[0] * p.X + a[1] * p.Y + a[2] * p.Z, a[4] * p.X + a[5] * p.Y + a[6] * p.Z, a[8] * p.X + a[9] * p.Y + a[10] * p.Z);
        }
        public static Matrix3d operator *(Matrix3d a, Matrix3d b) => a.PostMultiplyBy(b);
        public Matrix3d PostMultiplyBy(Matrix3d b)
        {
            var r = new double[16]; var x = M; var y = b.M;
            for (int i = 0; i < 4; i++) for (int j = 0; j < 4; j++) { double s = 0; for (int k = 0; k < 4; k++) s += x[i * 4 + k] * y[k * 4 + j]; r[i * 4 + j] = s; }
            return new Matrix3d(r);
        }
        public Matrix3d PreMultiplyBy(Matrix3d b) => b.PostMultiplyBy(this);
        public Vector3d Translation => new Vector3d(M[3], M[7], M[11]);
        public Point3d Origin => new Point3d(M[3], M[7], M[11]);
        public Vector3d XAxis => new Vector3d(M[0], M[4], M[8]);
        public Vector3d YAxis => new Vector3d(M[1], M[5], M[9]);
        public Vector3d ZAxis => new Vector3d(M[2], M[6], M[10]);
        public CoordinateSystem3d CoordinateSystem3d => new CoordinateSystem3d(Origin, XAxis, YAxis);
        public double GetScale() => XAxis.Length;
        public double Determinant
        {
            get { var a = M; return a[0] * (a[5] * a[10] - a[6] * a[9]) - a[1] * (a[4] * a[10] - a[6] * a[8]) + a[2] * (a[4] * a[9] - a[5] * a[8]); }
        }
        public Matrix3d Inverse()
        {
            var a = M; double d = Determinant; if (d == 0) throw new Runtime.Exception(Runtime.ErrorStatus.InvalidInput);
            var r = new double[16];
            r[0] = (a[5] * a[10] - a[6] * a[9]) / d; r[1] = (a[2] * a[9] - a[1] * a[10]) / d; r[2] = (a[1] * a[6] - a[2] * a[5]) / d;
            r[4] = (a[6] * a[8] - a[4] * a[10]) / d; r[5] = (a[0] * a[10] - a[2] * a[8]) / d; r[6] = (a[2] * a[4] - a[0] * a[6]) / d;
            r[8] = (a[4] * a[9] - a[5] * a[8]) / d; r[9] = (a[1] * a[8] - a[0] * a[9]) / d; r[10] = (a[0] * a[5] - a[1] * a[4]) / d;
            r[3] = -(r[0] * a[3] + r[1] * a[7] + r[2] * a[11]);
            r[7] = -(r[4] * a[3] + r[5] * a[7] + r[6] * a[11]);
            r[11] = -(r[8] * a[3] + r[9] * a[7] + r[10] * a[11]);
            r[15] = 1; return new Matrix3d(r);
        }
        public Matrix3d Transpose()
        {
            var a = M; var r = new double[16];
            for (int i = 0; i < 4; i++) for (int j = 0; j < 4; j++) r[i * 4 + j] = a[j * 4 + i];
            return new Matrix3d(r);
        }
        public static Matrix3d Displacement(Vector3d v) => new Matrix3d(new double[] { 1, 0, 0, v.X, 0, 1, 0, v.Y, 0, 0, 1, v.Z, 0, 0, 0, 1 });
        public static Matrix3d Scaling(double f, Point3d c) =>
            new Matrix3d(new double[] { f, 0, 0, c.X * (1 - f), 0, f, 0, c.Y * (1 - f), 0, 0, f, c.Z * (1 - f), 0, 0, 0, 1 });
        public static Matrix3d Rotation(double angle, Vector3d axis, Point3d center)
        {
            var n = axis.GetNormal(); double c = Math.Cos(angle), s = Math.Sin(angle), t = 1 - c, x = n.X, y = n.Y, z = n.Z;
            var r = new Matrix3d(new double[] {
                t*x*x + c,   t*x*y - s*z, t*x*z + s*y, 0,
                t*x*y + s*z, t*y*y + c,   t*y*z - s*x, 0,
                t*x*z - s*y, t*y*z + s*x, t*z*z + c,   0,
                0, 0, 0, 1 });
            return Displacement(center.GetAsVector()) * r * Displacement(-center.GetAsVector());
        }
        public static Matrix3d Mirroring(Plane p)
        {
            var n = p.Normal.GetNormal(); double x = n.X, y = n.Y, z = n.Z;
            var r = new Matrix3d(new double[] { 1 - 2 * x * x, -2 * x * y, -2 * x * z, 0, -2 * x * y, 1 - 2 * y * y, -2 * y * z, 0, -2 * x * z, -2 * y * z, 1 - 2 * z * z, 0, 0, 0, 0, 1 });
            var o = p.PointOnPlane.GetAsVector();
            return Displacement(o) * r * Displacement(-o);
        }
        public static Matrix3d Mirroring(Line3d l)
        {
            // half-turn about the line
            return Rotation(Math.PI, l.Direction, l.StartPoint);
        }
        public static Matrix3d Mirroring(Point3d p) => Scaling(-1, p);
        public static Matrix3d AlignCoordinateSystem(Point3d fromOrigin, Vector3d fromX, Vector3d fromY, Vector3d fromZ,
                                                    Point3d toOrigin, Vector3d toX, Vector3d toY, Vector3d toZ)
        {
            var from = new Matrix3d(new double[] { fromX.X, fromY.X, fromZ.X, fromOrigin.X, fromX.Y, fromY.Y, fromZ.Y, fromOrigin.Y, fromX.Z, fromY.Z, fromZ.Z, fromOrigin.Z, 0, 0, 0, 1 });
            var to = new Matrix3d(new double[] { toX.X, toY.X, toZ.X, toOrigin.X, toX.Y, toY.Y, toZ.Y, toOrigin.Y, toX.Z, toY.Z, toZ.Z, toOrigin.Z, 0, 0, 0, 1 });
            return to * from.Inverse();
        }
        public static Matrix3d WorldToPlane(Vector3d normal) => PlaneToWorld(normal).Inverse();
        public static Matrix3d WorldToPlane(Plane p) => PlaneToWorld(p).Inverse();
        public static Matrix3d PlaneToWorld(Vector3d normal) => PlaneToWorld(new Plane(Point3d.Origin, normal));
        public static Matrix3d PlaneToWorld(Plane p)
        {
            var x = p.XAxis; var y = p.YAxis; var z = p.Normal.GetNormal(); var o = p.PointOnPlane;
            return new Matrix3d(new double[] { x.X, y.X, z.X, o.X, x.Y, y.Y, z.Y, o.Y, x.Z, y.Z, z.Z, o.Z, 0, 0, 0, 1 });
        }
        /// <summary>
        /// Projection ignores dir and returns only the world-to-plane change of coordinates;
        /// AutoCAD builds a projection onto the plane along the given direction, so points mapped
        /// through this stub matrix land in plane coordinates instead of on the plane in world
        /// space.
        /// </summary>
        public static Matrix3d Projection(Plane p, Vector3d dir) => WorldToPlane(p);
        public bool IsEqualTo(Matrix3d b) { for (int i = 0; i < 16; i++) if (Math.Abs(M[i] - b.M[i]) > 1e-10) return false; return true; }
        public static bool operator ==(Matrix3d a, Matrix3d b) => a.IsEqualTo(b);
        public static bool operator !=(Matrix3d a, Matrix3d b) => !a.IsEqualTo(b);
        public override bool Equals(object o) => o is Matrix3d x && IsEqualTo(x);
        public override int GetHashCode() => M[3].GetHashCode();
        public override string ToString() => string.Join(",", Array.ConvertAll(M, d => d.ToString(CultureInfo.InvariantCulture)));
    }

    public struct Matrix2d
    {
        readonly double a, b, c, d, e, f; // x' = a x + b y + c ; y' = d x + e y + f
        public Matrix2d(double a, double b, double c, double d, double e, double f) { this.a = a; this.b = b; this.c = c; this.d = d; this.e = e; this.f = f; }
        public static Matrix2d Identity => new Matrix2d(1, 0, 0, 0, 1, 0);
        public Point2d Apply(Point2d p) => new Point2d(a * p.X + b * p.Y + c, d * p.X + e * p.Y + f);
        public static Matrix2d Displacement(Vector2d v) => new Matrix2d(1, 0, v.X, 0, 1, v.Y);
        public static Matrix2d Rotation(double ang, Point2d ctr)
        {
            double co = Math.Cos(ang), si = Math.Sin(ang);
            return new Matrix2d(co, -si, ctr.X - co * ctr.X + si * ctr.Y, si, co, ctr.Y - si * ctr.X - co * ctr.Y);
        }
        public static Matrix2d Mirroring(Line2d l)
        {
            var u = l.Direction.GetNormal(); double ux = u.X, uy = u.Y;
            double m00 = 2 * ux * ux - 1, m01 = 2 * ux * uy, m11 = 2 * uy * uy - 1; var p = l.StartPoint;
            return new Matrix2d(m00, m01, p.X - m00 * p.X - m01 * p.Y, m01, m11, p.Y - m01 * p.X - m11 * p.Y);
        }
    }

    public class CoordinateSystem3d
    {
        public CoordinateSystem3d(Point3d origin, Vector3d xAxis, Vector3d yAxis) { Origin = origin; Xaxis = xAxis; Yaxis = yAxis; }
        public Point3d Origin { get; }
        public Vector3d Xaxis { get; }
        public Vector3d Yaxis { get; }
        public Vector3d Zaxis => Xaxis.CrossProduct(Yaxis);
    }

    /// <summary>
    /// Dispose has an empty body in this stub for both base entity types, whereas the AutoCAD
    /// geometry entities wrap native objects that Dispose releases.
    /// </summary>
    public class Entity3d : IDisposable { public void Dispose() { } }
    public class Entity2d : IDisposable { public void Dispose() { } }
    public class Curve3d : Entity3d { }
    public class Curve2d : Entity2d { }

    public class Plane : Entity3d
    {
        public Plane() : this(Point3d.Origin, Vector3d.ZAxis) { }
        public Plane(Point3d origin, Vector3d normal)
        {
            PointOnPlane = origin; Normal = normal.GetNormal();
            // arbitrary-axis algorithm
            var n = Normal; Vector3d ax = (Math.Abs(n.X) < 1.0 / 64 && Math.Abs(n.Y) < 1.0 / 64) ? Vector3d.YAxis.CrossProduct(n) : Vector3d.ZAxis.CrossProduct(n);
            XAxis = ax.GetNormal(); YAxis = n.CrossProduct(XAxis).GetNormal();
        }
        public Plane(Point3d a, Point3d b, Point3d c) : this(a, b - a, c - a) { }
        public Plane(Point3d origin, Vector3d uAxis, Vector3d vAxis)
        {
            PointOnPlane = origin; XAxis = uAxis.GetNormal(); Normal = uAxis.CrossProduct(vAxis).GetNormal(); YAxis = Normal.CrossProduct(XAxis);
        }
        public Point3d PointOnPlane { get; }
        public Vector3d Normal { get; }
        internal Vector3d XAxis { get; }
        internal Vector3d YAxis { get; }
        public CoordinateSystem3d GetCoordinateSystem() => new CoordinateSystem3d(PointOnPlane, XAxis, YAxis);
        public Point3d ClosestPointTo(Point3d p) => p - Normal * PointOnPlane.GetVectorTo(p).DotProduct(Normal);
        internal Point2d ParamOf(Point3d p) { var v = PointOnPlane.GetVectorTo(p); return new Point2d(v.DotProduct(XAxis), v.DotProduct(YAxis)); }
        internal Point3d PointOf(Point2d p) => PointOnPlane + XAxis * p.X + YAxis * p.Y;
        public double DistanceTo(Point3d p) => Math.Abs(PointOnPlane.GetVectorTo(p).DotProduct(Normal));
    }

    public class Line3d : Curve3d
    {
        public Line3d() { }
        public Line3d(Point3d a, Point3d b) { StartPoint = a; EndPoint = b; }
        public Line3d(Point3d a, Vector3d dir) { StartPoint = a; EndPoint = a + dir; }
        public Point3d StartPoint { get; protected set; }
        public Point3d EndPoint { get; protected set; }
        public Vector3d Direction => StartPoint.GetVectorTo(EndPoint).GetNormal();
        public Point3d PointOnLine => StartPoint;
        /// <summary>
        /// Only X and Y enter the intersection test, so two 3D lines that cross in plan view but
        /// are skew in space still get a point, whose Z is interpolated along this line; AutoCAD
        /// intersects the lines in full 3D.
        /// </summary>
        public Point3d[] IntersectWith(Line3d o)
        {
            var p = LineIntersect(StartPoint, EndPoint, o.StartPoint, o.EndPoint, true, true);
            return p.HasValue ? new[] { p.Value } : null;
        }
        internal static Point3d? LineIntersect(Point3d a, Point3d b, Point3d c, Point3d d, bool infA, bool infB)
        {
            double x1 = a.X, y1 = a.Y, x2 = b.X, y2 = b.Y, x3 = c.X, y3 = c.Y, x4 = d.X, y4 = d.Y;
            double den = (x1 - x2) * (y3 - y4) - (y1 - y2) * (x3 - x4);
            if (Math.Abs(den) < 1e-14) return null;
            double t = ((x1 - x3) * (y3 - y4) - (y1 - y3) * (x3 - x4)) / den;
            double u = -((x1 - x2) * (y1 - y3) - (y1 - y2) * (x1 - x3)) / den;
            const double e = 1e-10;
            if (!infA && (t < -e || t > 1 + e)) return null;
            if (!infB && (u < -e || u > 1 + e)) return null;
            return new Point3d(x1 + t * (x2 - x1), y1 + t * (y2 - y1), a.Z + t * (b.Z - a.Z));
        }
        /// <summary>
        /// This stub returns the projected Point3d directly and clamps nothing to the segment ends;
        /// AutoCAD's Curve3d.GetClosestPointTo returns a PointOnCurve3d object.
        /// </summary>
        public Point3d GetClosestPointTo(Point3d p) => new PointOnCurve3d(ClosestPoint(p)).Point;
        internal Point3d ClosestPoint(Point3d p)
        {
            var v = StartPoint.GetVectorTo(EndPoint); var l = v.LengthSqrd; if (l == 0) return StartPoint;
            return StartPoint + v * (StartPoint.GetVectorTo(p).DotProduct(v) / l);
        }
    }

    public class LineSegment3d : Line3d
    {
        public LineSegment3d() { }
        public LineSegment3d(Point3d a, Point3d b) : base(a, b) { }
        public double Length => StartPoint.DistanceTo(EndPoint);
        public Point3d MidPoint => new Point3d((StartPoint.X + EndPoint.X) / 2, (StartPoint.Y + EndPoint.Y) / 2, (StartPoint.Z + EndPoint.Z) / 2);
        public void Set(Point3d a, Point3d b) { StartPoint = a; EndPoint = b; }
    }

    public class PointOnCurve3d { public PointOnCurve3d(Point3d p) { Point = p; } public Point3d Point { get; } }

    public class Line2d : Curve2d
    {
        public Line2d() { }
        public Line2d(Point2d a, Point2d b) { StartPoint = a; EndPoint = b; }
        public Line2d(Point2d a, Vector2d dir) { StartPoint = a; EndPoint = a + dir; }
        public Point2d StartPoint { get; protected set; }
        public Point2d EndPoint { get; protected set; }
        public Vector2d Direction => StartPoint.GetVectorTo(EndPoint).GetNormal();
        public Point2d[] IntersectWith(Line2d o) => Intersect(o, true, true);
        protected Point2d[] Intersect(Line2d o, bool infA, bool infB)
        {
            var p = Line3d.LineIntersect(StartPoint.Convert3d(), EndPoint.Convert3d(), o.StartPoint.Convert3d(), o.EndPoint.Convert3d(), infA, infB);
            return p.HasValue ? new[] { new Point2d(p.Value.X, p.Value.Y) } : null;
        }
    }

    public class LineSegment2d : Line2d
    {
        public LineSegment2d() { }
        public LineSegment2d(Point2d a, Point2d b) : base(a, b) { }
        public double Length => StartPoint.GetDistanceTo(EndPoint);
        public Point2d MidPoint => new Point2d((StartPoint.X + EndPoint.X) / 2, (StartPoint.Y + EndPoint.Y) / 2);
        public new Point2d[] IntersectWith(Line2d o) => Intersect(o, false, !(o is LineSegment2d) );
        public double GetDistanceTo(Point2d p)
        {
            var v = StartPoint.GetVectorTo(EndPoint); double l = v.LengthSqrd; if (l == 0) return p.GetDistanceTo(StartPoint);
            double t = Math.Max(0, Math.Min(1, StartPoint.GetVectorTo(p).DotProduct(v) / l));
            return p.GetDistanceTo(StartPoint + v * t);
        }
    }

    public class CircularArc2d : Curve2d
    {
        public CircularArc2d(Point2d center, double radius) { Center = center; Radius = radius; }
        public CircularArc2d(Point2d a, Point2d b, double bulge, bool bulgeFlag)
        {
            double d = a.GetDistanceTo(b), ang = 4 * Math.Atan(bulge); Radius = Math.Abs(d / (2 * Math.Sin(ang / 2)));
            var mid = new Point2d((a.X + b.X) / 2, (a.Y + b.Y) / 2); double h = Radius * Math.Cos(ang / 2);
            var n = a.GetVectorTo(b).GetNormal().GetPerpendicularVector(); Center = mid + n * (Math.Sign(bulge) * h * Math.Sign(Math.Cos(ang / 2)));
        }
        public Point2d Center { get; }
        public double Radius { get; }
    }

    public class CircularArc3d : Curve3d
    {
        public CircularArc3d(Point3d center, Vector3d normal, double radius) { Center = center; Normal = normal; Radius = radius; }
        /// <summary>
        /// The three points are fitted as a circle in the XY plane only, with Z taken from a and
        /// the normal fixed to +Z, and b serves only to fix the circle; AutoCAD fits the arc in the
        /// plane through all three points in 3D. Collinear points make d zero, so the centre comes
        /// out infinite or NaN instead of raising an error.
        /// </summary>
        public CircularArc3d(Point3d a, Point3d b, Point3d c)
        {
            // circumcircle in the XY plane
            double ax = a.X, ay = a.Y, bx = b.X, by = b.Y, cx = c.X, cy = c.Y;
            double d = 2 * (ax * (by - cy) + bx * (cy - ay) + cx * (ay - by));
            double ux = ((ax * ax + ay * ay) * (by - cy) + (bx * bx + by * by) * (cy - ay) + (cx * cx + cy * cy) * (ay - by)) / d;
            double uy = ((ax * ax + ay * ay) * (cx - bx) + (bx * bx + by * by) * (ax - cx) + (cx * cx + cy * cy) * (bx - ax)) / d;
            Center = new Point3d(ux, uy, a.Z); Radius = Center.DistanceTo(a); Normal = Vector3d.ZAxis;
            StartPoint = a; EndPoint = c;
        }
        public Point3d Center { get; }
        public Vector3d Normal { get; }
        public double Radius { get; }
        public Point3d StartPoint { get; }
        public Point3d EndPoint { get; }
    }

    public class Point3dCollection : System.Collections.ObjectModel.Collection<Point3d>
    {
        public Point3dCollection() { }
        public Point3dCollection(Point3d[] pts) { foreach (var p in pts) Add(p); }
        public new int Add(Point3d p) { base.Add(p); return Count - 1; }
        public void AddRange(IEnumerable<Point3d> pts) { foreach (var p in pts) base.Add(p); }
        public void CopyTo(Point3d[] a, int i) => base.CopyTo(a, i);
        public Point3d[] ToArray() { var a = new Point3d[Count]; CopyTo(a, 0); return a; }
        /// <summary>
        /// Dispose has an empty body here, whereas the AutoCAD point collection is disposable and
        /// its Dispose releases the wrapped native collection.
        /// </summary>
        public void Dispose() { }
    }

    public class Point2dCollection : System.Collections.ObjectModel.Collection<Point2d>
    {
        public Point2dCollection() { }
        public Point2dCollection(Point2d[] pts) { foreach (var p in pts) Add(p); }
        public new int Add(Point2d p) { base.Add(p); return Count - 1; }
        public Point2d[] ToArray() { var a = new Point2d[Count]; CopyTo(a, 0); return a; }
        public void Dispose() { }
    }

    public class DoubleCollection : System.Collections.ObjectModel.Collection<double>
    {
        public DoubleCollection() { }
        public DoubleCollection(double[] v) { foreach (var d in v) Add(d); }
        public double[] ToArray() { var a = new double[Count]; CopyTo(a, 0); return a; }
    }

    public class Vector3dCollection : System.Collections.ObjectModel.Collection<Vector3d> { }

    public class IntegerCollection : System.Collections.ObjectModel.Collection<int> { }

}

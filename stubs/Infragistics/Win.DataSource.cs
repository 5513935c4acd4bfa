// Stands in for the Infragistics WinForms controls: Infragistics.Win.UltraWinDataSource (an in-memory list of rows,
// kept in a DataTable and bound through its view, the list member "Band 0" as the designers name it) and the calc
// manager component of Infragistics.Win.UltraWinCalcManager.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;

namespace Infragistics.Win.UltraWinDataSource
{
    /// <summary>A column of the data source.</summary>
    public class UltraDataColumn
    {
        internal UltraDataBand band;
        public UltraDataColumn(string key) { Key = key; }
        public string Key { get; set; }
        Type type = typeof(string);
        public Type DataType { get => type; set { type = value; band?.Sync(); } }
        public object DefaultValue { get; set; }
        public Infragistics.Win.DefaultableBoolean ReadOnly { get; set; }
        public bool AllowDBNull { get; set; } = true;
        public object Tag { get; set; }
        public int Index => band?.Columns.IndexOf(this) ?? -1;
    }
    public class UltraDataColumnsCollection : KeyedList<UltraDataColumn>
    {
        readonly UltraDataBand band;
        internal UltraDataColumnsCollection(UltraDataBand b) : base(c => c.Key) { band = b; }
        public UltraDataColumn Add(string key) => Add(key, typeof(string));
        public UltraDataColumn Add(string key, Type type) { var c = new UltraDataColumn(key) { band = band }; c.DataType = type; AddItem(c); return c; }
        public void AddRange(object[] cols) { foreach (var o in cols) if (o is UltraDataColumn c) { c.band = band; items.Add(c); } OnChanged(); }
        protected override void OnChanged() => band.Sync();
    }
    public class UltraDataBand
    {
        internal readonly UltraDataSource owner;
        internal UltraDataBand(UltraDataSource o) { owner = o; Columns = new UltraDataColumnsCollection(this); }
        public string Key { get; set; } = "Band 0";
        public UltraDataColumnsCollection Columns { get; }
        internal void Sync() => owner.SyncColumns();
    }

    /// <summary>A row of the data source (a DataRow underneath): cells by index or column key.</summary>
    public class UltraDataRow
    {
        internal readonly DataRow row;
        internal UltraDataRow(DataRow row) { this.row = row; }
        public object this[int index] { get => Norm(row[index]); set => row[index] = value ?? DBNull.Value; }
        public object this[string key] { get => Norm(row[key]); set => row[key] = value ?? DBNull.Value; }
        public object this[UltraDataColumn column] { get => this[column.Key]; set => this[column.Key] = value; }
        static object Norm(object v) => v is DBNull ? null : v;
        public object GetCellValue(int index) => this[index];
        public object GetCellValue(string key) => this[key];
        public object GetCellValue(UltraDataColumn c) => this[c.Key];
        public void SetCellValue(int index, object value) => this[index] = value;
        public void SetCellValue(string key, object value) => this[key] = value;
        public void SetCellValue(UltraDataColumn c, object value) => this[c.Key] = value;
        public object Tag { get; set; }
        public int Index => row.Table.Rows.IndexOf(row);
        public object[] ItemArray => row.ItemArray;
    }
    public class UltraDataRowsCollection : IEnumerable<UltraDataRow>
    {
        readonly UltraDataSource owner;
        readonly List<UltraDataRow> rows = new List<UltraDataRow>();
        internal UltraDataRowsCollection(UltraDataSource o) { owner = o; }
        public int Count => rows.Count;
        public UltraDataRow this[int i] => rows[i];
        /// <summary>Adds a row with the columns' default values.</summary>
        public UltraDataRow Add() => Add(null);
        public UltraDataRow Add(object[] values)
        {
            var t = owner.Table; var r = t.NewRow();
            foreach (var c in owner.Band.Columns) if (c.DefaultValue != null) r[c.Key] = c.DefaultValue;
            if (values != null) for (int i = 0; i < values.Length && i < t.Columns.Count; i++) r[i] = values[i] ?? DBNull.Value;
            t.Rows.Add(r); var u = new UltraDataRow(r); rows.Add(u); return u;
        }
        public UltraDataRow Add(bool raise, object[] values) => Add(values);
        public void Remove(UltraDataRow r) { rows.Remove(r); owner.Table.Rows.Remove(r.row); }
        public void RemoveAt(int i) => Remove(rows[i]);
        public void Clear() { rows.Clear(); owner.Table.Rows.Clear(); }
        public void SetCount(int n) { while (rows.Count > n) RemoveAt(rows.Count - 1); while (rows.Count < n) Add(); }
        public int IndexOf(UltraDataRow r) => rows.IndexOf(r);
        public IEnumerator<UltraDataRow> GetEnumerator() => rows.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => rows.GetEnumerator();
    }

    /// <summary>In-memory data source: bind a grid or list to it, member "Band 0" (its rows live in a DataTable).</summary>
    public class UltraDataSource : Component, IListSource, ISupportInitialize
    {
        internal readonly DataTable Table = new DataTable("Band 0");
        readonly DataSet bands = new DataSet();
        public UltraDataSource() { Band = new UltraDataBand(this); Rows = new UltraDataRowsCollection(this); bands.Tables.Add(Table); }
        public UltraDataSource(IContainer container) : this() { container?.Add(this); }
        public UltraDataBand Band { get; }
        public UltraDataRowsCollection Rows { get; }
        /// <summary>
        /// ReadOnly, AllowAdd and AllowDelete are only stored here and nothing reads them, so bound
        /// controls can still edit, add and delete rows; Infragistics' UltraDataSource uses them to
        /// refuse those changes.
        /// </summary>
        public bool ReadOnly { get; set; }
        public bool AllowAdd { get; set; } = true;
        public bool AllowDelete { get; set; } = true;
        public object Tag { get; set; }
        internal void SyncColumns()
        {
            foreach (var c in Band.Columns)
            {
                if (Table.Columns.Contains(c.Key)) { var dc = Table.Columns[c.Key]; if (dc.DataType != c.DataType && Table.Rows.Count == 0) dc.DataType = c.DataType; }
                else Table.Columns.Add(c.Key, c.DataType);
            }
        }
        public bool ContainsListCollection => true;
        public IList GetList() => bands.DefaultViewManager;
        public void BeginInit() { }
        public void EndInit() { SyncColumns(); }
        /// <summary>
        /// Does nothing in this stub, so the rows and columns stay as they are; Infragistics'
        /// UltraDataSource loads the columns and rows saved by SaveAsBinary from the file.
        /// </summary>
        public void LoadFromBinary(string file) { }
        /// <summary>
        /// Writes no file in this stub; Infragistics' UltraDataSource saves its columns and rows to
        /// the file.
        /// </summary>
        public void SaveAsBinary(string file) { }
    }
}

namespace Infragistics.Win.UltraWinCalcManager
{
    /// <summary>Calc manager component (formulas are not evaluated; the grids compute their own summaries).</summary>
    public class UltraCalcManager : Component, ISupportInitialize
    {
        public UltraCalcManager() { }
        public UltraCalcManager(IContainer container) { container?.Add(this); }
        public System.Windows.Forms.Control ContainingControl { get; set; }
        public int CalcFrequency { get; set; }
        public Infragistics.Win.EventManagerBase EventManager { get; } = new Infragistics.Win.EventManagerBase();
        public void BeginInit() { }
        public void EndInit() { }
        public void ReCalc() { }
    }
}

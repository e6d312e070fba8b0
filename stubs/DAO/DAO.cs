// Stands in for DAO (Data Access Objects over the Jet engine, a Windows-only COM library):
// DBEngine, Database, TableDef, Field, Recordset, DataTypeEnum and LanguageConstants, with the
// members that FiberView calls to write its alarm, event, warning, maintenance and alarm-data
// logs and that the logs screen calls to read them back. A database is one text file at the path
// the program gives (the .mdb name stays): a header line, a line per table (name and fields) and
// a line per row, appended as each row is written, so the logs screen shows what the program
// wrote and a copied file is a copied database. The program opens tables by name and issues no
// SQL. Errors are raised with Jet's numbers (COMException 0x800A0000 + number, read by
// Err.Number), e.g. 3343 for a file that is not a database.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Runtime.InteropServices;
using System.Text;

namespace DAO
{
    public enum DataTypeEnum
    {
        dbDate = 8,
        dbText = 10
    }

    public static class LanguageConstants
    {
        public const string dbLangGeneral = ";LANGID=0x0409;CP=1252;COUNTRY=0";
    }

    internal static class Jet
    {
        internal const string Header = "DAO stand-in database 1";
        internal const string Null = "\\N";

        internal static COMException Error(int number, string message)
        {
            return new COMException(message, unchecked((int)0x800A0000) | number);
        }

        internal static string Escape(string s)
        {
            return s.Replace("\\", "\\\\").Replace("\t", "\\t").Replace("\r", "\\r").Replace("\n", "\\n");
        }

        internal static string Unescape(string s)
        {
            StringBuilder b = new StringBuilder(s.Length);
            for (int i = 0; i < s.Length; i++)
            {
                if (s[i] != '\\' || i + 1 == s.Length) { b.Append(s[i]); continue; }
                char c = s[++i];
                b.Append(c == 't' ? '\t' : c == 'r' ? '\r' : c == 'n' ? '\n' : c);
            }
            return b.ToString();
        }

        internal static string Write(object value)
        {
            if (value == null || value is DBNull) return Null;
            if (value is DateTime) return ((DateTime)value).ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture);
            return Escape((string)value);
        }

        internal static object Read(string text, int type)
        {
            if (text == Null) return DBNull.Value;
            if (type == (int)DataTypeEnum.dbDate) return DateTime.ParseExact(text, "yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture);
            return Unescape(text);
        }
    }

    public class DBEngine
    {
        /// <summary>Opens an existing database file: error 3024 if it is missing, 3343 if it is not one.</summary>
        public Database OpenDatabase(string Name)
        {
            if (!File.Exists(Name)) throw Jet.Error(3024, "Could not find file '" + Name + "'.");
            string[] lines = File.ReadAllLines(Name, Encoding.UTF8);
            if (lines.Length == 0 || lines[0] != Jet.Header) throw Jet.Error(3343, "Unrecognized database format '" + Name + "'.");
            Database db = new Database(Name);
            foreach (string line in lines)
            {
                if (!line.StartsWith("T\t")) continue;
                string[] parts = line.Split('\t');
                TableDef table = new TableDef(Jet.Unescape(parts[1]));
                for (int i = 2; i < parts.Length; i++)
                {
                    string[] field = parts[i].Split(new[] { ':' }, 2);
                    table.Fields.Append(new Field(Jet.Unescape(field[1]), int.Parse(field[0], CultureInfo.InvariantCulture)));
                }
                db.TableDefs.Add(table);
            }
            return db;
        }

        /// <summary>Makes a new, empty database file; error 3204 if the file exists. The locale is kept by Jet for sorting only.</summary>
        public Database CreateDatabase(string Name, string Locale)
        {
            if (File.Exists(Name)) throw Jet.Error(3204, "Database already exists.");
            File.WriteAllText(Name, Jet.Header + Environment.NewLine, Encoding.UTF8);
            return new Database(Name);
        }
    }

    public class Database
    {
        private readonly string path;
        private bool closed;

        internal Database(string path)
        {
            this.path = path;
            TableDefs = new TableDefs(this);
        }

        public TableDefs TableDefs { get; private set; }

        internal void CheckOpen()
        {
            if (closed) throw Jet.Error(3420, "Object invalid or no longer set.");
        }

        internal void AppendLine(string line)
        {
            CheckOpen();
            File.AppendAllText(path, line + Environment.NewLine, Encoding.UTF8);
        }

        /// <summary>The rows of one table as they stand in the file now.</summary>
        internal List<object[]> ReadRows(TableDef table)
        {
            CheckOpen();
            List<object[]> rows = new List<object[]>();
            string prefix = "R\t" + Jet.Escape(table.Name) + "\t";
            foreach (string line in File.ReadAllLines(path, Encoding.UTF8))
            {
                if (!line.StartsWith(prefix, StringComparison.OrdinalIgnoreCase)) continue;
                string[] parts = line.Substring(prefix.Length).Split('\t');
                object[] row = new object[table.Fields.Count];
                for (int i = 0; i < row.Length; i++)
                    row[i] = i < parts.Length ? Jet.Read(parts[i], table.Fields[i].Type) : DBNull.Value;
                rows.Add(row);
            }
            return rows;
        }

        public TableDef CreateTableDef(string Name)
        {
            CheckOpen();
            return new TableDef(Name);
        }

        /// <summary>Opens a table by name; error 3078 if there is no such table.</summary>
        public Recordset OpenRecordset(string Name)
        {
            CheckOpen();
            TableDef table = TableDefs.Find(Name);
            if (table == null) throw Jet.Error(3078, "The database engine cannot find the input table or query '" + Name + "'.");
            return new Recordset(this, table);
        }

        public void Close()
        {
            closed = true;
        }
    }

    public class TableDefs
    {
        private readonly Database db;
        private readonly List<TableDef> tables = new List<TableDef>();

        internal TableDefs(Database db)
        {
            this.db = db;
        }

        internal void Add(TableDef table)
        {
            tables.Add(table);
        }

        internal TableDef Find(string name)
        {
            return tables.Find(t => string.Equals(t.Name, name, StringComparison.OrdinalIgnoreCase));
        }

        public int Count
        {
            get { db.CheckOpen(); return tables.Count; }
        }

        /// <summary>A table by name or number; error 3265 if there is none.</summary>
        public TableDef this[object Item]
        {
            get
            {
                db.CheckOpen();
                TableDef table = Item is string ? Find((string)Item) : null;
                if (!(Item is string))
                {
                    int index = Convert.ToInt32(Item, CultureInfo.InvariantCulture);
                    if (index >= 0 && index < tables.Count) table = tables[index];
                }
                if (table == null) throw Jet.Error(3265, "Item not found in this collection.");
                return table;
            }
        }

        /// <summary>Stores a new table in the file; it needs a field and a name not yet used.</summary>
        public void Append(TableDef Object)
        {
            db.CheckOpen();
            if (Find(Object.Name) != null) throw Jet.Error(3010, "Table '" + Object.Name + "' already exists.");
            if (Object.Fields.Count == 0) throw Jet.Error(3264, "No field defined--cannot append TableDef or Index.");
            StringBuilder line = new StringBuilder("T\t" + Jet.Escape(Object.Name));
            for (int i = 0; i < Object.Fields.Count; i++)
                line.Append('\t').Append(Object.Fields[i].Type.ToString(CultureInfo.InvariantCulture)).Append(':').Append(Jet.Escape(Object.Fields[i].Name));
            db.AppendLine(line.ToString());
            tables.Add(Object);
        }
    }

    public class TableDef
    {
        internal TableDef(string name)
        {
            Name = name;
            Fields = new Fields(null);
        }

        public string Name { get; private set; }

        public Fields Fields { get; private set; }

        /// <summary>A new field of type dbDate (8) or dbText (10), to be appended to Fields; error 3259 for other types.</summary>
        public Field CreateField(string Name, int Type)
        {
            if (Type != (int)DataTypeEnum.dbDate && Type != (int)DataTypeEnum.dbText) throw Jet.Error(3259, "Invalid field data type.");
            return new Field(Name, Type);
        }
    }

    public class Field
    {
        private readonly Recordset recordset;
        private readonly int index;

        internal Field(string name, int type)
        {
            Name = name;
            Type = type;
        }

        internal Field(Field definition, Recordset recordset, int index) : this(definition.Name, definition.Type)
        {
            this.recordset = recordset;
            this.index = index;
        }

        public string Name { get; private set; }

        public int Type { get; private set; }

        /// <summary>The field's value in the recordset's current row, or in the row being added.</summary>
        public object Value
        {
            get { return recordset.GetValue(index); }
            set { recordset.SetValue(index, value); }
        }
    }

    public class Fields
    {
        private readonly Recordset recordset;
        private readonly List<Field> fields = new List<Field>();

        internal Fields(Recordset recordset)
        {
            this.recordset = recordset;
        }

        public int Count
        {
            get { return fields.Count; }
        }

        /// <summary>A field by name or number; error 3265 if there is none.</summary>
        public Field this[object Item]
        {
            get
            {
                Field field = null;
                if (Item is string)
                {
                    field = fields.Find(f => string.Equals(f.Name, (string)Item, StringComparison.OrdinalIgnoreCase));
                }
                else
                {
                    int i = Convert.ToInt32(Item, CultureInfo.InvariantCulture);
                    if (i >= 0 && i < fields.Count) field = fields[i];
                }
                if (field == null) throw Jet.Error(3265, "Item not found in this collection.");
                return field;
            }
        }

        /// <summary>Adds a field to a table that is not yet appended; error 3191 for a name already there.</summary>
        public void Append(Field Object)
        {
            if (recordset != null) throw Jet.Error(3219, "Invalid operation.");
            if (fields.Exists(f => string.Equals(f.Name, Object.Name, StringComparison.OrdinalIgnoreCase)))
                throw Jet.Error(3191, "Cannot define field more than once.");
            fields.Add(Object);
        }

        internal void Add(Field field)
        {
            fields.Add(field);
        }
    }

    /// <summary>
    /// A table opened by name. It reads the table's rows from the file when first asked for them
    /// and starts on the first row; AddNew and Update add a row at the end of the file.
    /// </summary>
    public class Recordset
    {
        private const int MaxTextLength = 255;
        private readonly Database db;
        private readonly TableDef table;
        private List<object[]> rows;
        private int position;
        private object[] newRow;
        private bool closed;

        internal Recordset(Database db, TableDef table)
        {
            this.db = db;
            this.table = table;
            Fields = new Fields(this);
            for (int i = 0; i < table.Fields.Count; i++)
                Fields.Add(new Field(table.Fields[i], this, i));
        }

        public Fields Fields { get; private set; }

        private List<object[]> Rows
        {
            get
            {
                CheckOpen();
                if (rows == null) rows = db.ReadRows(table);
                return rows;
            }
        }

        private void CheckOpen()
        {
            if (closed) throw Jet.Error(3420, "Object invalid or no longer set.");
            db.CheckOpen();
        }

        public bool EOF
        {
            get { return position >= Rows.Count; }
        }

        public int RecordCount
        {
            get { return Rows.Count; }
        }

        public void MoveNext()
        {
            if (EOF) throw Jet.Error(3021, "No current record.");
            position++;
        }

        internal object GetValue(int index)
        {
            CheckOpen();
            if (newRow != null) return newRow[index];
            if (EOF) throw Jet.Error(3021, "No current record.");
            return Rows[position][index];
        }

        /// <summary>Values are kept as the field's type: dates as Date (a time alone on Jet's day 0,
        /// 30/12/1899), text as String; Nothing is Null.</summary>
        internal void SetValue(int index, object value)
        {
            CheckOpen();
            if (newRow == null) throw Jet.Error(3020, "Update or CancelUpdate without AddNew or Edit.");
            Field field = Fields[index];
            if (value == null || value is DBNull)
            {
                newRow[index] = DBNull.Value;
            }
            else if (field.Type == (int)DataTypeEnum.dbDate)
            {
                newRow[index] = ToDate(value);
            }
            else
            {
                string text = Convert.ToString(value, CultureInfo.CurrentCulture);
                if (text.Length > MaxTextLength) throw Jet.Error(3163, "The field is too small to accept the amount of data you attempted to add.");
                newRow[index] = text;
            }
        }

        private static DateTime ToDate(object value)
        {
            if (value is DateTime) return (DateTime)value;
            DateTime date;
            if (!DateTime.TryParse(Convert.ToString(value, CultureInfo.CurrentCulture), CultureInfo.CurrentCulture, DateTimeStyles.NoCurrentDateDefault, out date))
                throw Jet.Error(3464, "Data type mismatch in criteria expression.");
            return date.Date == DateTime.MinValue.Date ? new DateTime(1899, 12, 30).Add(date.TimeOfDay) : date;
        }

        public void AddNew()
        {
            CheckOpen();
            newRow = new object[table.Fields.Count];
            for (int i = 0; i < newRow.Length; i++) newRow[i] = DBNull.Value;
        }

        /// <summary>Stores the row begun by AddNew. A text field set to "" fails with error 3315,
        /// since fields made by CreateField do not allow zero-length strings.</summary>
        public void Update()
        {
            CheckOpen();
            if (newRow == null) throw Jet.Error(3020, "Update or CancelUpdate without AddNew or Edit.");
            StringBuilder line = new StringBuilder("R\t" + Jet.Escape(table.Name));
            for (int i = 0; i < newRow.Length; i++)
            {
                if (newRow[i] is string && ((string)newRow[i]).Length == 0)
                    throw Jet.Error(3315, "Field '" + table.Name + "." + Fields[i].Name + "' cannot be a zero-length string.");
                line.Append('\t').Append(Jet.Write(newRow[i]));
            }
            db.AppendLine(line.ToString());
            if (rows != null) rows.Add(newRow);
            newRow = null;
        }

        public void Close()
        {
            CheckOpen();
            closed = true;
        }
    }
}

// Stand-in for the CAD host's Autodesk.AutoCAD.DatabaseServices namespace: a drawing held in
// memory, with its symbol tables and current settings, read from a plain text stand-in for the
// drawing file format. Only the members the parts call.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Globalization;
using System.IO;
using System.Linq;

namespace Autodesk.AutoCAD.DatabaseServices
{
    public enum OpenMode
    {
        ForRead,
        ForWrite,
    }

    public enum DuplicateRecordCloning
    {
        Ignore,
    }

    /// <summary>
    /// Refers to one object of a drawing; the stand-in holds the object itself.
    /// </summary>
    public struct ObjectId
    {
        public static readonly ObjectId Null = new ObjectId();

        internal ObjectId(DBObject target)
        {
            Target = target;
        }

        internal DBObject Target { get; private set; }
    }

    public class ObjectIdCollection : Collection<ObjectId>
    {
    }

    public class IdMapping
    {
    }

    public class DBObject : IDisposable
    {
        public void Dispose()
        {
        }
    }

    public class SymbolTableRecord : DBObject
    {
        internal SymbolTableRecord(string name)
        {
            Name = name;
        }

        public string Name { get; private set; }

        internal SymbolTableRecord Clone()
        {
            return (SymbolTableRecord)MemberwiseClone();
        }
    }

    public class BlockTableRecord : SymbolTableRecord
    {
        internal BlockTableRecord(string name) : base(name)
        {
        }

        public bool IsLayout
        {
            get { return Name.Equals("*Model_Space", StringComparison.OrdinalIgnoreCase) || Name.StartsWith("*Paper_Space", StringComparison.OrdinalIgnoreCase); }
        }

        public bool IsAnonymous
        {
            get { return Name.StartsWith("*") && !IsLayout; }
        }
    }

    public class ViewTableRecord
    {
    }

    /// <summary>
    /// A table of named records. Names are matched without regard to case.
    /// </summary>
    public class SymbolTable : DBObject, IEnumerable
    {
        private readonly List<SymbolTableRecord> records = new List<SymbolTableRecord>();

        public bool Has(string key)
        {
            if (string.IsNullOrEmpty(key))
                throw new ArgumentException("A symbol table key must not be null or empty.", "key");
            return Find(key) != null;
        }

        public ObjectId this[string key]
        {
            get
            {
                SymbolTableRecord record = Find(key);
                if (record == null)
                    throw new Runtime.Exception("eKeyNotFound: " + key);
                return new ObjectId(record);
            }
        }

        public IEnumerator GetEnumerator()
        {
            return records.Select(r => new ObjectId(r)).GetEnumerator();
        }

        internal ObjectId First
        {
            get { return records.Count == 0 ? ObjectId.Null : new ObjectId(records[0]); }
        }

        internal void Add(SymbolTableRecord record)
        {
            if (Find(record.Name) == null)
                records.Add(record);
        }

        private SymbolTableRecord Find(string name)
        {
            return records.FirstOrDefault(r => r.Name.Equals(name, StringComparison.OrdinalIgnoreCase));
        }
    }

    public class LayerTable : SymbolTable
    {
    }

    public class LinetypeTable : SymbolTable
    {
    }

    public class BlockTable : SymbolTable
    {
    }

    /// <summary>
    /// Opens objects by id. Changes take effect at once, so Commit has nothing left to do and a
    /// transaction that ends without it undoes nothing.
    /// </summary>
    public class Transaction : IDisposable
    {
        public DBObject GetObject(ObjectId id, OpenMode mode)
        {
            return id.Target;
        }

        public DBObject GetObject(ObjectId id, OpenMode mode, bool openErased)
        {
            return id.Target;
        }

        public void Commit()
        {
        }

        public void Dispose()
        {
        }
    }

    public class TransactionManager : IDisposable
    {
        public Transaction StartTransaction()
        {
            return new Transaction();
        }

        public DBObject GetObject(ObjectId id, OpenMode mode, bool openErased)
        {
            return id.Target;
        }

        public void Dispose()
        {
        }
    }

    /// <summary>
    /// A drawing. Its file is plain text, one record a line: LAYER name, LINETYPE name, TEXTSTYLE
    /// name, BLOCK name or LTSCALE number. The first layer, linetype and text style read become
    /// the current ones.
    /// </summary>
    public class Database
    {
        // What a new drawing holds.
        private static readonly string[] NewDrawing =
        {
            "LAYER 0", "LINETYPE ByLayer", "LINETYPE ByBlock", "LINETYPE Continuous", "TEXTSTYLE Standard",
            "BLOCK *Model_Space", "BLOCK *Paper_Space", "LTSCALE 1",
        };

        private readonly LayerTable layers = new LayerTable();
        private readonly LinetypeTable linetypes = new LinetypeTable();
        private readonly SymbolTable textStyles = new SymbolTable();
        private readonly BlockTable blocks = new BlockTable();
        private readonly TransactionManager transactionManager = new TransactionManager();

        public Database(bool buildDefaultDrawing, bool noDocument)
        {
            Ltscale = 1.0;
            Celtscale = 1.0;
            if (buildDefaultDrawing)
                Read(NewDrawing, "new drawing");
        }

        public ObjectId LayerTableId { get { return new ObjectId(layers); } }

        public ObjectId LinetypeTableId { get { return new ObjectId(linetypes); } }

        public ObjectId TextStyleTableId { get { return new ObjectId(textStyles); } }

        public ObjectId BlockTableId { get { return new ObjectId(blocks); } }

        public ObjectId Clayer { get; set; }

        public ObjectId Celtype { get; set; }

        public ObjectId Textstyle { get; set; }

        public double Celtscale { get; set; }

        public double Ltscale { get; set; }

        public TransactionManager TransactionManager { get { return transactionManager; } }

        public void ReadDwgFile(string fileName, FileShare fileSharing, bool allowCPConversion, string password)
        {
            Read(File.ReadAllLines(fileName), fileName);
        }

        /// <summary>
        /// Copies the records into the table that owner names; a record whose name the table
        /// already holds is left as it is there.
        /// </summary>
        public void WblockCloneObjects(ObjectIdCollection identifiers, ObjectId id, IdMapping mapping, DuplicateRecordCloning cloning, bool deferTranslation)
        {
            SymbolTable owner = (SymbolTable)id.Target;
            foreach (ObjectId record in identifiers)
                owner.Add(((SymbolTableRecord)record.Target).Clone());
        }

        internal static string NameOf(ObjectId id)
        {
            return ((SymbolTableRecord)id.Target).Name;
        }

        private void Read(IEnumerable<string> lines, string source)
        {
            foreach (string line in lines.Select(l => l.Trim()).Where(l => l.Length > 0))
            {
                int space = line.IndexOf(' ');
                string name = space < 0 ? "" : line.Substring(space + 1).Trim();
                double scale;
                switch (space < 0 ? line : line.Substring(0, space))
                {
                    case "LAYER": layers.Add(new SymbolTableRecord(name)); break;
                    case "LINETYPE": linetypes.Add(new SymbolTableRecord(name)); break;
                    case "TEXTSTYLE": textStyles.Add(new SymbolTableRecord(name)); break;
                    case "BLOCK": blocks.Add(new BlockTableRecord(name)); break;
                    case "LTSCALE" when double.TryParse(name, NumberStyles.Float, CultureInfo.InvariantCulture, out scale):
                        Ltscale = scale;
                        break;
                    default: throw new Runtime.Exception("eBadDwgFile: " + source + ": " + line);
                }
            }
            Clayer = layers.First;
            Celtype = linetypes.First;
            Textstyle = textStyles.First;
        }
    }
}

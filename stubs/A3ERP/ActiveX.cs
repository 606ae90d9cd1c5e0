// Stand-in for A3ERP's COM objects (a3ERPActiveX): the link with the companies, the masters, the
// documents, the payment of invoices and the document window of the A3ERP host program, which is
// not rebuilt. Only the members that 018 PelvoTra (CnxNax) calls. What is posted goes into A3's
// database, a database of the SQL Server stand-in (tables: A3ERP.Sistema.sql, A3ERP.Empresa.sql),
// so that a run can read it back.
// A program finds these classes by CreateObject("a3ERPActiveX.<Class>"): Mono's VB runtime looks the
// ProgId (or the full name) up among the assemblies of the program's folder, where this one is
// copied by its ProjectReference.
// Settings (the program's .config appSettings): a3ERP.Sistema = connection string of A3's system
// database (default "server=localhost;database=A3ERP"); SqlServerProvider = the ADO.NET invariant
// (default System.Data.SqlClient). A company's database is the same with database=DATABASENAME.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data;
using System.Data.Common;
using System.Globalization;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace a3ERPActiveX
{
    /// <summary>The process's connection with A3: the system database and the company selected.</summary>
    static class A3
    {
        internal static string Empresa = "", BaseDatos = "";

        internal static DbConnection Abrir(string baseDatos)
        {
            var f = DbProviderFactories.GetFactory(Ajuste("SqlServerProvider") ?? "System.Data.SqlClient");
            var b = new DbConnectionStringBuilder { ConnectionString = Ajuste("a3ERP.Sistema") ?? "server=localhost;database=A3ERP" };
            if (baseDatos != null) { b.Remove("initial catalog"); b["database"] = baseDatos; }
            var c = f.CreateConnection();
            c.ConnectionString = b.ConnectionString;
            c.Open();
            return c;
        }

        /// <summary>A setting of the program's .config; read from its file when Mono has left the appSettings empty later in a session.</summary>
        static string Ajuste(string clave)
        {
            var v = ConfigurationManager.AppSettings[clave];
            if (v != null) return v;
            var e = System.Xml.Linq.XDocument.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile).Descendants("add")
                .FirstOrDefault(a => (string)a.Attribute("key") == clave);
            return (string)e?.Attribute("value");
        }

        internal static DbConnection AbrirEmpresa()
        {
            if (BaseDatos == "") throw new COMException("No hay ninguna empresa seleccionada en A3ERP");
            return Abrir(BaseDatos);
        }

        internal static DbCommand Comando(DbConnection c, DbTransaction tr, string sql, params object[] valores)
        {
            var cmd = c.CreateCommand();
            cmd.CommandText = sql;
            cmd.Transaction = tr;
            for (int i = 0; i < valores.Length; i++)
            {
                var p = cmd.CreateParameter();
                p.ParameterName = "@p" + i;
                p.Value = valores[i] ?? DBNull.Value;
                cmd.Parameters.Add(p);
            }
            return cmd;
        }

        internal static DataTable Tabla(DbConnection c, DbTransaction tr, string sql, params object[] valores)
        {
            using (var cmd = Comando(c, tr, sql, valores))
            using (var r = cmd.ExecuteReader())
            {
                var t = new DataTable();
                t.Load(r);
                return t;
            }
        }

        internal static object Valor(DbConnection c, DbTransaction tr, string sql, params object[] valores)
        {
            using (var cmd = Comando(c, tr, sql, valores))
            {
                var v = cmd.ExecuteScalar();
                return v is DBNull ? null : v;
            }
        }

        internal static HashSet<string> Columnas(DbConnection c, string tabla) =>
            new HashSet<string>(Tabla(c, null, "SELECT * FROM " + tabla + " WHERE 1=0").Columns.Cast<DataColumn>().Select(x => x.ColumnName), StringComparer.OrdinalIgnoreCase);

        /// <summary>A3 refuses a field its table does not have.</summary>
        internal static void Comprobar(HashSet<string> columnas, string campo, string tabla)
        {
            if (!columnas.Contains(campo ?? "")) throw new COMException("El campo " + campo + " no existe en " + tabla);
        }

        internal static void Insertar(DbConnection c, DbTransaction tr, string tabla, Dictionary<string, object> reg)
        {
            var campos = reg.Keys.ToArray();
            var sql = "INSERT INTO " + tabla + " (" + string.Join(", ", campos) + ") VALUES (" + string.Join(", ", campos.Select((x, i) => "@p" + i)) + ")";
            using (var cmd = Comando(c, tr, sql, campos.Select(x => reg[x]).ToArray())) cmd.ExecuteNonQuery();
        }

        internal static long SiguienteId(DbConnection c, DbTransaction tr, string tabla, string campo) =>
            Convert.ToInt64(Valor(c, tr, "SELECT COALESCE(MAX(" + campo + "), 0) + 1 FROM " + tabla));

        internal static string Texto(Dictionary<string, object> reg, string campo) =>
            reg != null && reg.TryGetValue(campo, out var v) && v != null && !(v is DBNull) ? Convert.ToString(v, CultureInfo.InvariantCulture) : "";

        internal static double Numero(Dictionary<string, object> reg, string campo) =>
            reg.TryGetValue(campo, out var v) && v != null && !(v is DBNull) ? Convert.ToDouble(v, CultureInfo.InvariantCulture) : 0;
    }

    /// <summary>The link: A3's companies and the one that the other objects work in.</summary>
    [ProgId("a3ERPActiveX.Enlace")]
    public partial class Enlace
    {
        /// <summary>Opens A3's system database; throws when it can't be reached.</summary>
        public bool Iniciar()
        {
            using (A3.Abrir(null)) return true;
        }

        public string[] Empresas()
        {
            using (var c = A3.Abrir(null))
                return A3.Tabla(c, null, "SELECT DESCRIPCION FROM EMPRESAS ORDER BY CODEMP").Rows.Cast<DataRow>().Select(r => r[0].ToString()).ToArray();
        }

        /// <summary>By name or code. False when A3 has no such company; throws when its database has no A3 tables.</summary>
        public bool SeleccionarEmpresa(string empresa)
        {
            DataTable t;
            using (var c = A3.Abrir(null))
                t = A3.Tabla(c, null, "SELECT DESCRIPCION, DATABASENAME FROM EMPRESAS WHERE DESCRIPCION=@p0 OR CODEMP=@p1", empresa, empresa);
            if (t.Rows.Count == 0) return false;
            var bd = t.Rows[0][1].ToString();
            using (var c = A3.Abrir(bd)) A3.Valor(c, null, "SELECT COUNT(*) FROM TIPIVA");
            A3.Empresa = t.Rows[0][0].ToString();
            A3.BaseDatos = bd;
            return true;
        }

        public string EmpresaActual => A3.Empresa;

        public void Acabar()
        {
            A3.Empresa = "";
            A3.BaseDatos = "";
        }
    }

    /// <summary>A record of a master (Clientes, Proveedores, Articulos, Cuentas) of the selected company.</summary>
    [ProgId("a3ERPActiveX.Maestro")]
    public partial class Maestro
    {
        string _tabla, _clave;
        HashSet<string> _columnas;
        Dictionary<string, object> _reg;
        bool _nuevo;

        public void Iniciar(string nombre)
        {
            switch ((nombre ?? "").ToUpperInvariant())
            {
                case "CLIENTES": _tabla = "CLIENTES"; _clave = "CODCLI"; break;
                case "PROVEEDORES": _tabla = "PROVEED"; _clave = "CODPRO"; break;
                case "ARTICULOS": _tabla = "ARTICULO"; _clave = "CODART"; break;
                case "CUENTAS": _tabla = "CUENTAS"; _clave = "CUENTA"; break;
                default: throw new COMException("Maestro desconocido: " + nombre);
            }
            using (var c = A3.AbrirEmpresa()) _columnas = A3.Columnas(c, _tabla);
            _reg = null;
        }

        public bool Buscar(string codigo)
        {
            DataTable t;
            using (var c = A3.AbrirEmpresa()) t = A3.Tabla(c, null, "SELECT * FROM " + _tabla + " WHERE " + _clave + "=@p0", codigo);
            if (t.Rows.Count == 0) return false;
            _reg = t.Columns.Cast<DataColumn>().ToDictionary(x => x.ColumnName, x => t.Rows[0][x], StringComparer.OrdinalIgnoreCase);
            _nuevo = false;
            return true;
        }

        public void Nuevo()
        {
            _reg = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
            _nuevo = true;
        }

        public string Campo(string campo) => A3.Texto(_reg, campo);

        public void PonCampo(string campo, string valor)
        {
            if (_reg == null) throw new COMException("No hay ningún registro en edición");
            A3.Comprobar(_columnas, campo, _tabla);
            if (!_nuevo && string.Equals(campo, _clave, StringComparison.OrdinalIgnoreCase)) throw new COMException("El código no se puede cambiar");
            _reg[campo] = valor;
        }

        /// <summary>Writes the record; a new one without code gets the next numeric code. Returns the code.</summary>
        public string Guardar()
        {
            using (var c = A3.AbrirEmpresa())
            {
                if (_nuevo)
                {
                    if (Campo(_clave) == "")
                        _reg[_clave] = (A3.Tabla(c, null, "SELECT " + _clave + " FROM " + _tabla).Rows.Cast<DataRow>()
                            .Select(r => long.TryParse(r[0].ToString().Trim(), out var n) ? n : 0).DefaultIfEmpty(0).Max() + 1).ToString();
                    else if (A3.Valor(c, null, "SELECT COUNT(*) FROM " + _tabla + " WHERE " + _clave + "=@p0", Campo(_clave)).ToString() != "0")
                        throw new COMException("Ya existe el código " + Campo(_clave) + " en " + _tabla);
                    A3.Insertar(c, null, _tabla, _reg);
                    _nuevo = false;
                }
                else
                {
                    var campos = _reg.Keys.Where(x => !string.Equals(x, _clave, StringComparison.OrdinalIgnoreCase)).ToArray();
                    var sql = "UPDATE " + _tabla + " SET " + string.Join(", ", campos.Select((x, i) => x + "=@p" + i)) + " WHERE " + _clave + "=@p" + campos.Length;
                    using (var cmd = A3.Comando(c, null, sql, campos.Select(x => _reg[x]).Concat(new[] { _reg[_clave] }).ToArray())) cmd.ExecuteNonQuery();
                }
            }
            return Campo(_clave);
        }

        public void Acabar() => _reg = null;
    }

    /// <summary>
    /// A sales or purchase document being written: header fields, lines, and on Guardar the
    /// header CABE{kind}{V|C} with its totals, its lines and (invoices) its portfolio entry.
    /// </summary>
    public abstract class Documento
    {
        readonly string _clase, _lineas, _numLinea;
        bool _compra;
        HashSet<string> _colCab, _colLin;
        Dictionary<string, object> _cab, _lin;
        readonly List<Dictionary<string, object>> _lins = new List<Dictionary<string, object>>();

        protected Documento(string clase, string lineas, string numLinea)
        {
            _clase = clase;
            _lineas = lineas;
            _numLinea = numLinea;
        }

        protected string Cabecera => "CABE" + _clase + (_compra ? "C" : "V");
        protected string IdCabecera => "ID" + _clase + (_compra ? "C" : "V");
        string Tercero => _compra ? "PRO" : "CLI";
        protected bool Compra => _compra;

        public long Id { get; private set; }
        public int Numero { get; private set; }
        public double Total { get; private set; }
        public string Serie => A3.Texto(_cab, "SERIE");

        /// <summary>A new document of the third party (a supplier when compra); throws when it does not exist.</summary>
        public void Nuevo(DateTime fecha, string tercero, bool compra)
        {
            _compra = compra;
            Id = 0; Numero = 0; Total = 0;
            _lins.Clear();
            _lin = null;
            DataTable t;
            using (var c = A3.AbrirEmpresa())
            {
                _colCab = A3.Columnas(c, Cabecera);
                _colLin = A3.Columnas(c, _lineas);
                t = A3.Tabla(c, null, "SELECT NOM" + Tercero + ", NIF" + Tercero + ", FORPAG, DOCPAG, CODBAN FROM " + (compra ? "PROVEED" : "CLIENTES") + " WHERE COD" + Tercero + "=@p0", tercero);
            }
            if (t.Rows.Count == 0) throw new COMException((compra ? "El proveedor " : "El cliente ") + tercero + " no existe");
            var r = t.Rows[0];
            _cab = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase)
            {
                ["SERIE"] = "1", ["FECHA"] = fecha.Date, ["COD" + Tercero] = tercero, ["NOM" + Tercero] = r[0], ["NIF" + Tercero] = r[1],
                ["FORPAG"] = r[2], ["DOCPAG"] = r[3], ["CODBAN"] = r[4]
            };
        }

        public void PonCampo(string campo, object valor)
        {
            A3.Comprobar(_colCab, campo, Cabecera);
            _cab[campo] = valor;
        }

        public string Campo(string campo) => A3.Texto(_cab, campo);

        protected DateTime Fecha => (DateTime)_cab["FECHA"];

        public void NuevaLinea() => _lin = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);

        public void PonCampoLinea(string campo, object valor)
        {
            A3.Comprobar(_colLin, campo, _lineas);
            _lin[campo] = valor;
        }

        /// <summary>Adds the line; an article must exist, and gives the description and VAT type the line lacks.</summary>
        public void AnadirLinea()
        {
            var art = A3.Texto(_lin, "CODART");
            if (art != "")
            {
                DataTable t;
                using (var c = A3.AbrirEmpresa()) t = A3.Tabla(c, null, "SELECT DESCART, TIPIVA FROM ARTICULO WHERE CODART=@p0", art);
                if (t.Rows.Count == 0) throw new COMException("El artículo " + art + " no existe");
                if (A3.Texto(_lin, "DESCLIN") == "") _lin["DESCLIN"] = t.Rows[0][0];
                if (A3.Texto(_lin, "TIPIVA") == "") _lin["TIPIVA"] = t.Rows[0][1];
            }
            double b = A3.Numero(_lin, "UNIDADES") * A3.Numero(_lin, "PRECIO");
            foreach (var d in new[] { "DESC1", "DESC2", "DESC3", "DESC4" }) b *= 1 - A3.Numero(_lin, d) / 100;
            _lin["BASE"] = Math.Round(b, 2);
            _lins.Add(_lin);
            _lin = null;
        }

        /// <summary>Writes the document with the next number of its series; returns its id.</summary>
        public long Guardar()
        {
            using (var c = A3.AbrirEmpresa())
            using (var tr = c.BeginTransaction())
            {
                double baseDoc = 0, iva = 0;
                foreach (var l in _lins)
                {
                    var b = A3.Numero(l, "BASE");
                    baseDoc += b;
                    iva += Math.Round(b * Convert.ToDouble(A3.Valor(c, tr, "SELECT PORIVA FROM TIPIVA WHERE TIPIVA=@p0", A3.Texto(l, "TIPIVA")) ?? 0) / 100, 2);
                }
                Id = A3.SiguienteId(c, tr, Cabecera, IdCabecera);
                Numero = Convert.ToInt32(A3.Valor(c, tr, "SELECT COALESCE(MAX(NUMDOC), 0) + 1 FROM " + Cabecera + " WHERE SERIE=@p0", Serie));
                Total = Math.Round(baseDoc + iva, 2);
                _cab[IdCabecera] = Id; _cab["NUMDOC"] = Numero;
                _cab["BASE"] = Math.Round(baseDoc, 2); _cab["TOTIVA"] = Math.Round(iva, 2); _cab["TOTDOC"] = Total;
                A3.Insertar(c, tr, Cabecera, _cab);
                int n = 0;
                foreach (var l in _lins)
                {
                    l["IDLIN"] = A3.SiguienteId(c, tr, _lineas, "IDLIN");
                    l[IdCabecera] = Id;
                    l[_numLinea] = ++n;
                    A3.Insertar(c, tr, _lineas, l);
                }
                Registrado(c, tr);
                tr.Commit();
            }
            _lins.Clear();
            return Id;
        }

        protected virtual void Registrado(DbConnection c, DbTransaction tr) { }

        public void Acabar()
        {
            _cab = null;
            _lin = null;
            _lins.Clear();
        }

        /// <summary>A3's window of the document (here a plain one: header and lines).</summary>
        public void Mostrar(long id, bool compra)
        {
            _compra = compra;
            DataTable cab, lin;
            using (var c = A3.AbrirEmpresa())
            {
                cab = A3.Tabla(c, null, "SELECT * FROM " + Cabecera + " WHERE " + IdCabecera + "=@p0", id);
                lin = A3.Tabla(c, null, "SELECT CODART, DESCLIN, UNIDADES, PRECIO, DESC1, DESC2, TIPIVA, BASE FROM " + _lineas + " WHERE " + IdCabecera + "=@p0 ORDER BY " + _numLinea, id);
            }
            if (cab.Rows.Count == 0) throw new COMException("No existe el documento " + id);
            var r = cab.Rows[0];
            var f = new Form { Text = "A3ERP - " + GetType().Name + (compra ? " de compra " : " de venta ") + r["SERIE"] + "/" + r["NUMDOC"], Width = 700, Height = 360 };
            f.Controls.Add(new DataGridView { Dock = DockStyle.Fill, DataSource = lin, ReadOnly = true, AllowUserToAddRows = false });
            f.Controls.Add(new Label
            {
                Dock = DockStyle.Top, Height = 44,
                Text = string.Format("{0:d}   {1} {2}   Ref. {3}\nBase {4:N2}   IVA {5:N2}   Total {6:N2}", r["FECHA"], r["COD" + Tercero], r["NOM" + Tercero], r["REFERENCIA"], r["BASE"], r["TOTIVA"], r["TOTDOC"])
            });
            f.Show();
        }
    }

    [ProgId("a3ERPActiveX.Factura")]
    public class Factura : Documento
    {
        public Factura() : base("FAC", "LINEFACT", "NUMLINFAC") { }

        /// <summary>An invoice leaves its total due in the portfolio (FC to pay, FV to collect).</summary>
        protected override void Registrado(DbConnection c, DbTransaction tr)
        {
            A3.Insertar(c, tr, "CARTERA", new Dictionary<string, object>
            {
                ["IDCARTERA"] = A3.SiguienteId(c, tr, "CARTERA", "IDCARTERA"), ["PROCEDE"] = Compra ? "FC" : "FV", ["PROCEDEID"] = Id,
                ["COBPAG"] = Compra ? "P" : "C", ["CODTERCERO"] = Campo(Compra ? "CODPRO" : "CODCLI"), ["FECHA"] = Fecha,
                ["IMPORTE"] = Total, ["DOCPAG"] = Campo("DOCPAG"), ["CODBAN"] = Campo("CODBAN"), ["RECIBIR"] = Cartera.Remesable(c, tr, Campo("DOCPAG"))
            });
        }
    }

    [ProgId("a3ERPActiveX.Albaran")]
    public class Albaran : Documento { public Albaran() : base("ALB", "LINEALBA", "NUMLINALB") { } }

    [ProgId("a3ERPActiveX.Pedido")]
    public class Pedido : Documento { public Pedido() : base("PED", "LINEPEDI", "NUMLINPED") { } }

    [ProgId("a3ERPActiveX.Oferta")]
    public class Oferta : Documento { public Oferta() : base("OFE", "LINEOFER", "NUMLINOFE") { } }

    /// <summary>Payments of the portfolio.</summary>
    [ProgId("a3ERPActiveX.Cartera")]
    public partial class Cartera
    {
        /// <summary>Marks the pending entry of a posted invoice (procede FC/FV) paid on fecha; its id, 0 when there is none.</summary>
        public long Pagar(string procede, long idDocumento, DateTime fecha, string centroCoste)
        {
            using (var c = A3.AbrirEmpresa())
            {
                var id = A3.Valor(c, null, "SELECT IDCARTERA FROM CARTERA WHERE PROCEDE=@p0 AND PROCEDEID=@p1 AND PAGADO='F'", procede, idDocumento);
                if (id == null) return 0;
                using (var cmd = A3.Comando(c, null, "UPDATE CARTERA SET PAGADO='T', FECHAPAGO=@p0, CENTROCOSTE=@p1 WHERE IDCARTERA=@p2", fecha.Date, centroCoste ?? "", id))
                    cmd.ExecuteNonQuery();
                return Convert.ToInt64(id);
            }
        }
    }
}

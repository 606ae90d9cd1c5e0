// Stand-in for A3ERP's COM objects (see ActiveX.cs), the part that 013 DocusOCR reaches through
// 018 PelvoTra: the user of the link, A3's windows of the masters and of a portfolio entry, new and
// grouped portfolio entries, and the accounting entries (a3ERPActiveX.Asiento: ASIENTOS of the
// company database, on accounts of CUENTAS).
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace a3ERPActiveX
{
    public partial class Enlace
    {
        /// <summary>The user the link works as: the one signed in on this machine.</summary>
        public string Usuario => Environment.UserName;
    }

    public partial class Maestro
    {
        /// <summary>A3's window of the master: its records, or the one of the code given.</summary>
        public void Mostrar(string codigo)
        {
            DataTable t;
            using (var c = A3.AbrirEmpresa())
                t = string.IsNullOrEmpty(codigo) ? A3.Tabla(c, null, "SELECT * FROM " + _tabla + " ORDER BY " + _clave)
                                                 : A3.Tabla(c, null, "SELECT * FROM " + _tabla + " WHERE " + _clave + "=@p0", codigo);
            if (t.Rows.Count == 0 && !string.IsNullOrEmpty(codigo)) throw new COMException("No existe " + codigo + " en " + _tabla);
            Ventana("A3ERP - " + _tabla + (string.IsNullOrEmpty(codigo) ? "" : " " + codigo), t, null).Show();
        }

        internal static Form Ventana(string titulo, DataTable t, string texto)
        {
            var f = new Form { Text = titulo, Width = 760, Height = 420 };
            f.Controls.Add(new DataGridView { Dock = DockStyle.Fill, DataSource = t, ReadOnly = true, AllowUserToAddRows = false });
            if (texto != null) f.Controls.Add(new Label { Dock = DockStyle.Top, Height = 40, Text = texto });
            return f;
        }
    }

    public partial class Cartera
    {
        internal static string Remesable(DbConnection c, DbTransaction tr, string docPag) =>
            Convert.ToString(A3.Valor(c, tr, "SELECT REMESABLE FROM DOCPAG WHERE DOCPAG=@p0", docPag ?? "")) == "T" ? "T" : "F";

        /// <summary>The portfolio entry of a posted document (procede FC/FV and its id); 0 when it has none.</summary>
        public long IdDe(string procede, long idDocumento)
        {
            using (var c = A3.AbrirEmpresa())
                return Convert.ToInt64(A3.Valor(c, null, "SELECT IDCARTERA FROM CARTERA WHERE PROCEDE=@p0 AND PROCEDEID=@p1", procede, idDocumento) ?? 0L);
        }

        /// <summary>A3's window of the entry and the entries grouped in it.</summary>
        public void Mostrar(long idCartera)
        {
            DataTable t;
            using (var c = A3.AbrirEmpresa())
                t = A3.Tabla(c, null, "SELECT * FROM CARTERA WHERE IDCARTERA=@p0 OR PADREAGRU=@p0 ORDER BY IDCARTERA", idCartera);
            if (t.Rows.Count == 0) throw new COMException("No existe el efecto " + idCartera);
            var r = t.Rows[0];
            Maestro.Ventana("A3ERP - Efecto " + idCartera, t, string.Format("{0} {1} {2:d}  Importe {3:N2}  {4}", r["COBPAG"].ToString() == "P" ? "A pagar a" : "A cobrar de",
                r["CODTERCERO"], r["FECHA"], r["IMPORTE"], r["PAGADO"].ToString() == "T" ? "Pagado" : "Pendiente")).Show();
        }

        /// <summary>A new entry to collect (C) or pay (P) of the third party, due on fecha, with its invoice's series, number, reference and date when given; its id.</summary>
        public long Nuevo(string cobPag, string tercero, DateTime fecha, double importe, string docPag, string codBan,
                          string serie = null, string numDoc = null, string referencia = null, object fechaFactura = null)
        {
            if (cobPag != "C" && cobPag != "P") throw new COMException("Cobro o pago: C o P, no " + cobPag);
            using (var c = A3.AbrirEmpresa())
            using (var tr = c.BeginTransaction())
            {
                var maestro = cobPag == "P" ? "PROVEED WHERE CODPRO" : "CLIENTES WHERE CODCLI";
                if (Convert.ToInt32(A3.Valor(c, tr, "SELECT COUNT(*) FROM " + maestro + "=@p0", tercero)) == 0)
                    throw new COMException((cobPag == "P" ? "El proveedor " : "El cliente ") + tercero + " no existe");
                var id = Insertar(c, tr, "EF", cobPag, tercero, fecha, importe, docPag, codBan, serie, numDoc, referencia, fechaFactura);
                tr.Commit();
                return id;
            }
        }

        static long Insertar(DbConnection c, DbTransaction tr, string procede, string cobPag, string tercero, DateTime fecha, double importe, string docPag, string codBan,
                             string serie = null, string numDoc = null, string referencia = null, object fechaFactura = null)
        {
            var id = A3.SiguienteId(c, tr, "CARTERA", "IDCARTERA");
            A3.Insertar(c, tr, "CARTERA", new Dictionary<string, object>
            {
                ["IDCARTERA"] = id, ["PROCEDE"] = procede, ["PROCEDEID"] = id, ["COBPAG"] = cobPag, ["CODTERCERO"] = tercero, ["FECHA"] = fecha.Date,
                ["IMPORTE"] = Math.Round(importe, 2), ["DOCPAG"] = docPag ?? "", ["CODBAN"] = codBan ?? "", ["RECIBIR"] = Remesable(c, tr, docPag),
                ["SERIE"] = serie, ["NUMDOC"] = numDoc, ["REFERENCIA"] = referencia, ["FECHAFACTURA"] = fechaFactura
            });
            return id;
        }

        /// <summary>
        /// Groups pending entries of one third party (to collect or to pay alike) in a new one due on
        /// fecha for their sum; the grouped ones point at it (PADREAGRU) and are no longer due. Its id.
        /// </summary>
        public long Agrupar(long[] ids, DateTime fecha)
        {
            using (var c = A3.AbrirEmpresa())
            using (var tr = c.BeginTransaction())
            {
                var t = A3.Tabla(c, tr, "SELECT * FROM CARTERA WHERE IDCARTERA IN (" + string.Join(",", ids.Select((x, i) => "@p" + i)) + ")", ids.Cast<object>().ToArray());
                var filas = t.Rows.Cast<DataRow>().ToList();
                if (filas.Count < 2) throw new COMException("Hay que agrupar al menos dos efectos");
                if (filas.Any(r => r["PAGADO"].ToString() == "T" || !(r["PADREAGRU"] is DBNull))) throw new COMException("Sólo se agrupan efectos pendientes y sin agrupar");
                if (filas.Select(r => r["COBPAG"] + " " + r["CODTERCERO"]).Distinct().Count() > 1) throw new COMException("Los efectos son de distintos terceros");
                var r0 = filas[0];
                var id = Insertar(c, tr, "AG", r0["COBPAG"].ToString(), r0["CODTERCERO"].ToString(), fecha, filas.Sum(r => Convert.ToDouble(r["IMPORTE"])), r0["DOCPAG"].ToString(), r0["CODBAN"].ToString());
                foreach (var x in ids)
                    using (var cmd = A3.Comando(c, tr, "UPDATE CARTERA SET PADREAGRU=@p0 WHERE IDCARTERA=@p1", id, x)) cmd.ExecuteNonQuery();
                tr.Commit();
                return id;
            }
        }
    }

    /// <summary>An accounting entry of the selected company: its lines must balance, on existing accounts.</summary>
    [ProgId("a3ERPActiveX.Asiento")]
    public class Asiento
    {
        DateTime _fecha;
        string _concepto;
        readonly List<object[]> _lineas = new List<object[]>();

        public void Nuevo(DateTime fecha, string concepto)
        {
            _fecha = fecha.Date;
            _concepto = concepto ?? "";
            _lineas.Clear();
        }

        public void NuevaLinea(string cuenta, double debe, double haber, string concepto)
        {
            using (var c = A3.AbrirEmpresa())
                if (Convert.ToInt32(A3.Valor(c, null, "SELECT COUNT(*) FROM CUENTAS WHERE CUENTA=@p0", cuenta ?? "")) == 0)
                    throw new COMException("La cuenta " + cuenta + " no existe");
            _lineas.Add(new object[] { cuenta, Math.Round(debe, 2), Math.Round(haber, 2), string.IsNullOrEmpty(concepto) ? _concepto : concepto });
        }

        /// <summary>Writes the entry with the next number; throws when it has no lines or does not balance.</summary>
        public long Guardar()
        {
            if (_lineas.Count == 0) throw new COMException("El asiento no tiene líneas");
            double debe = _lineas.Sum(l => (double)l[1]), haber = _lineas.Sum(l => (double)l[2]);
            if (Math.Abs(debe - haber) > 0.001) throw new COMException(string.Format("El asiento no cuadra: debe {0:N2}, haber {1:N2}", debe, haber));
            using (var c = A3.AbrirEmpresa())
            using (var tr = c.BeginTransaction())
            {
                var n = A3.SiguienteId(c, tr, "ASIENTOS", "NUMASIENTO");
                for (int i = 0; i < _lineas.Count; i++)
                    A3.Insertar(c, tr, "ASIENTOS", new Dictionary<string, object>
                    {
                        ["NUMASIENTO"] = n, ["LINEA"] = i + 1, ["FECHA"] = _fecha, ["CUENTA"] = _lineas[i][0], ["CONCEPTO"] = _lineas[i][3],
                        ["DEBE"] = _lineas[i][1], ["HABER"] = _lineas[i][2]
                    });
                tr.Commit();
                _lineas.Clear();
                return n;
            }
        }

        /// <summary>A3's window of the entry.</summary>
        public void Mostrar(long numero)
        {
            DataTable t;
            using (var c = A3.AbrirEmpresa())
                t = A3.Tabla(c, null, "SELECT A.LINEA, A.FECHA, A.CUENTA, C.DESCCUE, A.CONCEPTO, A.DEBE, A.HABER FROM ASIENTOS A LEFT JOIN CUENTAS C ON C.CUENTA=A.CUENTA WHERE A.NUMASIENTO=@p0 ORDER BY A.LINEA", numero);
            if (t.Rows.Count == 0) throw new COMException("No existe el asiento " + numero);
            Maestro.Ventana("A3ERP - Asiento " + numero, t, null).Show();
        }
    }
}

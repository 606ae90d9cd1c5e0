// Stand-in for DevExpress.DashboardWin.DashboardViewer (used by 016 ZalsaNia): the data of the
// dashboard's SQL data sources, kept when a layout is read. Each item bound to a data source (DataSource, DataMember) shows the
// rows of that query as a grid under the list of items. A data source is
//   <SqlDataSource ComponentName="ds"><Connection ConnectionString="server=.;database=Empresa1" />
//     <Query Name="q"><Sql>SELECT ...</Sql></Query></SqlDataSource>
// in <DataSources>; its connection goes through the provider of the program's .config
// (appSetting SqlServerProvider, default System.Data.SqlClient), as the program's own do.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data;
using System.Data.Common;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;

namespace DevExpress.DashboardWin
{
    public partial class DashboardViewer
    {
        readonly Panel datos = new Panel { Dock = DockStyle.Fill, AutoScroll = true };

        // Added to a form after its bars, the viewer docks last so that it fills what they leave.
        protected override void OnParentChanged(EventArgs e)
        {
            base.OnParentChanged(e);
            BringToFront();
        }

        void MostrarDatos()
        {
            foreach (Control c in datos.Controls.Cast<Control>().ToArray()) c.Dispose();
            var tablas = new Dictionary<string, DataTable>();
            foreach (var item in doc.Root?.Element("Items")?.Elements() ?? Enumerable.Empty<XElement>())
            {
                var fuente = (string)item.Attribute("DataSource");
                if (string.IsNullOrEmpty(fuente)) continue;
                var miembro = (string)item.Attribute("DataMember") ?? "";
                if (!tablas.TryGetValue(fuente + "|" + miembro, out var dt)) tablas[fuente + "|" + miembro] = dt = Consultar(fuente, miembro);
                var caja = new GroupBox { Text = (string)item.Attribute("Name") ?? (string)item.Attribute("ComponentName"), Dock = DockStyle.Top, Height = 220 };
                caja.Controls.Add(new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, DataSource = dt });
                datos.Controls.Add(caja);
                caja.BringToFront();
            }
            if (datos.Controls.Count == 0 || datos.Parent != null) return;
            Controls.Add(datos);
            datos.BringToFront();
            list.Dock = DockStyle.Top;
            list.Height = 100;
        }

        // A layout arranges the title and items; the data sources stay those of the loaded dashboard.
        void LeerLayout(string path)
        {
            var layout = XDocument.Load(path);
            layout.Root.Element("DataSources")?.Remove();
            var fuentes = doc?.Root?.Element("DataSources");
            if (fuentes != null) layout.Root.Add(new XElement(fuentes));
            doc = layout;
            Show();
            MostrarDatos();
        }

        DataTable Consultar(string fuente, string miembro)
        {
            var ds = doc.Root.Element("DataSources")?.Elements().FirstOrDefault(e => (string)e.Attribute("ComponentName") == fuente)
                ?? throw new InvalidOperationException("Origen de datos no encontrado: " + fuente);
            var q = ds.Elements("Query").FirstOrDefault(e => miembro == "" || (string)e.Attribute("Name") == miembro)
                ?? throw new InvalidOperationException("Consulta no encontrada: " + fuente + "." + miembro);
            var factoria = DbProviderFactories.GetFactory(ConfigurationManager.AppSettings["SqlServerProvider"] ?? "System.Data.SqlClient");
            using (var cnx = factoria.CreateConnection())
            {
                cnx.ConnectionString = (string)ds.Element("Connection")?.Attribute("ConnectionString");
                cnx.Open();
                using (var cmd = cnx.CreateCommand())
                {
                    cmd.CommandText = (string)q.Element("Sql");
                    using (var r = cmd.ExecuteReader())
                    {
                        var dt = new DataTable(miembro);
                        dt.Load(r);
                        return dt;
                    }
                }
            }
        }
    }
}

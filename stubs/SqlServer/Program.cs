// Stand-in for Microsoft SQL Server, which cannot be had here: a TDS server on 127.0.0.1 that Mono's
// System.Data.SqlClient talks to unchanged, keeping each database in a SQLite file and running the T-SQL subset the
// product sends. It also serves the central licence database on a second port, from licence.sql, which always refuses.
//
//   mono bin/SqlServerStandIn.exe [--port 1433] [--data DIR] [--database Welvotro] [--scripts DIR]
//                                 [--licence-port 6666] [--licence-database Welvotro.SVR] [--licence-script FILE]
//
// Each option may also be set in the environment: SQLSTANDIN_PORT, SQLSTANDIN_DATA, SQLSTANDIN_DATABASE,
// SQLSTANDIN_SCRIPTS, SQLSTANDIN_LICENCE_PORT, SQLSTANDIN_LICENCE_DATABASE, SQLSTANDIN_LICENCE_SCRIPT (an option wins).
// Defaults: port 1433; data folder SqlServerData beside the exe; database Welvotro; scripts: the db/ folder of the
// repository, found upward from the exe; licence port 6666 (0 turns it off), its data in <data>/licence.
// Any SQL login and password are accepted. When the data folder holds no database yet, the product database is
// created and the scripts *.sql are run into it in name order (seed.sql last); from then on the data file is kept.
// The TLS certificate is a self-signed one made in memory at each start.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Threading;
using Mono.Security.X509;

namespace SqlServerStandIn
{
    static class Program
    {
        static int Main(string[] args)
        {
            var opt = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            for (int i = 0; i + 1 < args.Length; i += 2)
            {
                if (!args[i].StartsWith("--")) { Console.Error.WriteLine("Unknown argument " + args[i]); return 2; }
                opt[args[i].Substring(2)] = args[i + 1];
            }
            Func<string, string, string> get = (k, d) =>
            {
                string v;
                if (opt.TryGetValue(k, out v)) return v;
                v = Environment.GetEnvironmentVariable("SQLSTANDIN_" + k.Replace('-', '_').ToUpperInvariant());
                return string.IsNullOrEmpty(v) ? d : v;
            };
            string exeDir = AppDomain.CurrentDomain.BaseDirectory;
            string data = get("data", Path.Combine(exeDir, "SqlServerData"));
            int port = int.Parse(get("port", "1433"));
            int licencePort = int.Parse(get("licence-port", "6666"));
            string dbName = get("database", "Welvotro");
            string scripts = get("scripts", Upward(exeDir, "db"));
            string licenceDb = get("licence-database", "Welvotro.SVR");
            string licenceScript = get("licence-script", File.Exists(Path.Combine(exeDir, "licence.sql")) ? Path.Combine(exeDir, "licence.sql") : Upward(exeDir, Path.Combine("stubs", "SqlServer", "licence.sql")));

            try
            {
                var main = new Server(data);
                if (main.IsEmpty)
                {
                    var files = scripts != null && Directory.Exists(scripts)
                        ? Directory.GetFiles(scripts, "*.sql").OrderBy(f => Path.GetFileName(f).Equals("seed.sql", StringComparison.OrdinalIgnoreCase) ? 1 : 0).ThenBy(f => Path.GetFileName(f), StringComparer.Ordinal).ToList()
                        : new List<string>();
                    if (files.Count == 0) Console.Error.WriteLine("No schema scripts found (" + (scripts ?? "db/") + "); database " + dbName + " starts empty.");
                    Load(main, dbName, files);
                }
                Server licence = null;
                if (licencePort != 0)
                {
                    licence = new Server(Path.Combine(data, "licence"));
                    if (licence.IsEmpty)
                    {
                        if (licenceScript == null || !File.Exists(licenceScript)) throw new Exception("licence.sql not found");
                        Load(licence, licenceDb, new List<string> { licenceScript });
                    }
                }
                var cert = Certificate();
                Listen(main, port, cert);
                if (licence != null) Listen(licence, licencePort, cert);
                Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" + port + (licence != null ? ", licence server on 127.0.0.1:" + licencePort : "") + "; data in " + main.DataDir);
                Console.Out.Flush();
                Thread.Sleep(Timeout.Infinite);
                return 0;
            }
            catch (Exception e)
            {
                Console.Error.WriteLine(e.Message);
                return 1;
            }
        }

        static string Upward(string dir, string rel)
        {
            for (var d = new DirectoryInfo(dir); d != null; d = d.Parent)
            {
                string p = Path.Combine(d.FullName, rel);
                if (Directory.Exists(p) || File.Exists(p)) return p;
            }
            return null;
        }

        static void Load(Server srv, string db, List<string> files)
        {
            var d = srv.CreateDatabase(db);
            try { srv.RunScripts(db, files, Console.Out); }
            catch (Exception e)
            {
                srv.DropDatabase(db);
                throw new Exception("Loading " + d.Name + " failed: " + e.Message);
            }
        }

        static void Listen(Server srv, int port, X509Certificate2 cert)
        {
            var l = new TcpListener(IPAddress.Loopback, port);
            l.Start();
            new Thread(() =>
            {
                while (true)
                {
                    var c = l.AcceptTcpClient();
                    c.NoDelay = true;
                    new Thread(() => new Tds(c, srv, cert).Run(), 64 * 1024 * 1024) { IsBackground = true }.Start();
                }
            }) { IsBackground = true }.Start();
        }

        // A self-signed certificate for CN=localhost, made in memory: the clients set TrustServerCertificate=True.
        static X509Certificate2 Certificate()
        {
            var rsa = new RSACryptoServiceProvider(2048);
            var serial = Guid.NewGuid().ToByteArray();
            serial[0] &= 0x7F;
            var b = new X509CertificateBuilder(3)
            {
                SerialNumber = serial,
                IssuerName = "CN=localhost",
                SubjectName = "CN=localhost",
                NotBefore = DateTime.UtcNow.AddDays(-1),
                NotAfter = DateTime.UtcNow.AddYears(5),
                SubjectPublicKey = rsa,
                Hash = "SHA256"
            };
            var p12 = new PKCS12 { Password = "stand-in" };
            var id = new Dictionary<string, List<byte[]>> { { "1.2.840.113549.1.9.21", new List<byte[]> { new byte[] { 1, 0, 0, 0 } } } };
            p12.AddCertificate(new Mono.Security.X509.X509Certificate(b.Sign(rsa)), ToTable(id));
            p12.AddPkcs8ShroudedKeyBag(rsa, ToTable(id));
            var cert = new X509Certificate2(p12.GetBytes(), "stand-in", X509KeyStorageFlags.Exportable);
            // About one key in fifty does not come back from the PKCS#12 round trip, and a certificate without its key
            // fails every TLS handshake: such a one is made again.
            return cert.HasPrivateKey ? cert : Certificate();
        }

        static System.Collections.IDictionary ToTable(Dictionary<string, List<byte[]>> d)
        {
            var h = new System.Collections.Hashtable();
            foreach (var kv in d) h[kv.Key] = new System.Collections.ArrayList(kv.Value);
            return h;
        }
    }
}

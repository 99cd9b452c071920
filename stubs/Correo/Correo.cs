// Stand-in for the SMTP server 008 sends mail through (NetMail_SMTP_MailSender, modWebMail; host
// and port from sistema.ini mailConf_004 / mailConf_005 = 127.0.0.1 / 2525): a sink on 127.0.0.1
// that accepts every message and stores it as an .eml file (X-Sender / X-Receiver lines, then the
// message as sent) in the mailbox folder. The code sends with EnableSsl and credentials, so the
// sink offers STARTTLS with the certificate it is given (a .pfx) and takes AUTH LOGIN / PLAIN
// with any account; it delivers nothing onwards.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Security;
using System.Net.Sockets;
using System.Security.Authentication;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using System.Threading;

namespace Hosts
{
    public class Correo : IDisposable
    {
        public const int Puerto = 2525;

        readonly string buzon;
        readonly X509Certificate2 certificado;
        TcpListener oyente;

        public Correo(string buzon, X509Certificate2 certificado)
        {
            this.buzon = buzon;
            this.certificado = certificado;
            Directory.CreateDirectory(buzon);
        }

        public void Iniciar(int puerto)
        {
            oyente = new TcpListener(IPAddress.Loopback, puerto);
            oyente.Start();
            new Thread(() =>
            {
                while (true)
                {
                    TcpClient cliente;
                    try { cliente = oyente.AcceptTcpClient(); }
                    catch (Exception) { return; }
                    new Thread(() => Sesion(cliente)) { IsBackground = true }.Start();
                }
            }) { IsBackground = true }.Start();
        }

        public void Dispose()
        {
            oyente?.Stop();
        }

        void Sesion(TcpClient cliente)
        {
            using (cliente)
            {
                try { Conversar(cliente.GetStream()); }
                catch (Exception ex) when (ex is IOException || ex is AuthenticationException || ex is ObjectDisposedException) { }
            }
        }

        static void Escribir(Stream flujo, string linea)
        {
            byte[] datos = Encoding.ASCII.GetBytes(linea + "\r\n");
            flujo.Write(datos, 0, datos.Length);
            flujo.Flush();
        }

        /// <summary>One line without its CRLF, as bytes (a message may carry 8-bit text); null at the end.</summary>
        static byte[] LeerLinea(Stream flujo)
        {
            MemoryStream linea = new MemoryStream();
            int b;
            while ((b = flujo.ReadByte()) >= 0)
            {
                if (b == '\n')
                {
                    byte[] datos = linea.ToArray();
                    int largo = datos.Length > 0 && datos[datos.Length - 1] == '\r' ? datos.Length - 1 : datos.Length;
                    Array.Resize(ref datos, largo);
                    return datos;
                }
                linea.WriteByte((byte)b);
            }
            return linea.Length > 0 ? linea.ToArray() : null;
        }

        static string LeerOrden(Stream flujo)
        {
            byte[] linea = LeerLinea(flujo);
            return linea == null ? null : Encoding.ASCII.GetString(linea);
        }

        static string Direccion(string argumento)
        {
            int inicio = argumento.IndexOf('<'), fin = argumento.IndexOf('>');
            return inicio >= 0 && fin > inicio ? argumento.Substring(inicio + 1, fin - inicio - 1) : argumento.Trim();
        }

        void Conversar(Stream flujo)
        {
            bool cifrado = false;
            string remitente = null;
            List<string> destinatarios = new List<string>();
            Escribir(flujo, "220 127.0.0.1 ESMTP");
            string orden;
            while ((orden = LeerOrden(flujo)) != null)
            {
                // Only the first four characters pick the command, so STARTTLS arrives here as
                // STAR, and any longer word with a known prefix is taken as that command; an RFC
                // 5321 server reads the whole verb.
                string verbo = (orden.Length >= 4 ? orden.Substring(0, 4) : orden).ToUpperInvariant();
                string argumento = orden.Length > 4 ? orden.Substring(4).Trim() : string.Empty;
                switch (verbo)
                {
                    // A repeated EHLO leaves the sender and recipients in place here, while RFC
                    // 5321 has the server reset the transaction as RSET does.
                    case "EHLO":
                        Escribir(flujo, "250-127.0.0.1");
                        if (certificado != null && !cifrado)
                            Escribir(flujo, "250-STARTTLS");
                        Escribir(flujo, "250-AUTH LOGIN PLAIN");
                        Escribir(flujo, "250 8BITMIME");
                        break;
                    case "HELO":
                        Escribir(flujo, "250 127.0.0.1");
                        break;
                    case "STAR":
                        if (certificado == null || cifrado)
                        {
                            Escribir(flujo, "502 STARTTLS no disponible");
                            break;
                        }
                        Escribir(flujo, "220 Listo para TLS");
                        SslStream seguro = new SslStream(flujo, false);
                        seguro.AuthenticateAsServer(certificado, false, SslProtocols.Tls12 | SslProtocols.Tls11 | SslProtocols.Tls, false);
                        flujo = seguro;
                        cifrado = true;
                        remitente = null;
                        destinatarios.Clear();
                        break;
                    case "AUTH":
                        // Nothing sent is decoded. LOGIN with the user on the command line skips
                        // the first prompt, and PLAIN with an initial response needs no prompt;
                        // every path except an unknown mechanism ends in 235.
                        string[] partes = argumento.Split(' ');
                        if (partes[0].Equals("LOGIN", StringComparison.OrdinalIgnoreCase))
                        {
                            if (partes.Length < 2)
                            {
                                Escribir(flujo, "334 VXNlcm5hbWU6");
                                LeerOrden(flujo);
                            }
                            Escribir(flujo, "334 UGFzc3dvcmQ6");
                            LeerOrden(flujo);
                        }
                        else if (partes[0].Equals("PLAIN", StringComparison.OrdinalIgnoreCase) && partes.Length < 2)
                        {
                            Escribir(flujo, "334 ");
                            LeerOrden(flujo);
                        }
                        else if (!partes[0].Equals("PLAIN", StringComparison.OrdinalIgnoreCase))
                        {
                            Escribir(flujo, "504 Mecanismo no admitido");
                            break;
                        }
                        Escribir(flujo, "235 Autenticado");
                        break;
                    case "MAIL":
                        remitente = Direccion(argumento.Substring(argumento.IndexOf(':') + 1));
                        destinatarios.Clear();
                        Escribir(flujo, "250 OK");
                        break;
                    case "RCPT":
                        if (remitente == null)
                        {
                            Escribir(flujo, "503 Falta MAIL FROM");
                            break;
                        }
                        destinatarios.Add(Direccion(argumento.Substring(argumento.IndexOf(':') + 1)));
                        Escribir(flujo, "250 OK");
                        break;
                    case "DATA":
                        if (destinatarios.Count == 0)
                        {
                            Escribir(flujo, "503 Falta RCPT TO");
                            break;
                        }
                        Escribir(flujo, "354 Termine con <CRLF>.<CRLF>");
                        Guardar(flujo, remitente, destinatarios);
                        Escribir(flujo, "250 OK guardado");
                        remitente = null;
                        destinatarios.Clear();
                        break;
                    case "RSET":
                        remitente = null;
                        destinatarios.Clear();
                        Escribir(flujo, "250 OK");
                        break;
                    case "NOOP":
                        Escribir(flujo, "250 OK");
                        break;
                    case "QUIT":
                        Escribir(flujo, "221 Adiós");
                        return;
                    default:
                        Escribir(flujo, "502 Orden no reconocida");
                        break;
                }
            }
        }

        /// <summary>Reads the message up to the lone "." line and writes it as one .eml file.</summary>
        void Guardar(Stream flujo, string remitente, List<string> destinatarios)
        {
            MemoryStream mensaje = new MemoryStream();
            byte[] encabezado = Encoding.UTF8.GetBytes("X-Sender: " + remitente + "\r\nX-Receiver: " + string.Join(", ", destinatarios) + "\r\n");
            mensaje.Write(encabezado, 0, encabezado.Length);
            byte[] linea;
            while ((linea = LeerLinea(flujo)) != null && !(linea.Length == 1 && linea[0] == '.'))
            {
                // A leading dot was doubled by the sender (dot-stuffing).
                int desde = linea.Length > 1 && linea[0] == '.' ? 1 : 0;
                mensaje.Write(linea, desde, linea.Length - desde);
                mensaje.WriteByte((byte)'\r');
                mensaje.WriteByte((byte)'\n');
            }
            string nombre = DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") + "-" + Guid.NewGuid().ToString("N").Substring(0, 8) + ".eml";
            File.WriteAllBytes(Path.Combine(buzon, nombre), mensaje.ToArray());
        }
    }
}

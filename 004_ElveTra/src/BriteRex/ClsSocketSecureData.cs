/*
 * Sends one JSON request over TLS on a new TCP connection and returns the reply as UTF-8 text, or
 * null if any step throws. Connecting, the handshake, writing and reading all happen in that order
 * within one call, and no state is kept between calls.
 */
using System;
using System.Linq;
using System.Text;
using System.IO;
using System.Net.Security;
using System.Net.Sockets;
using System.Security.Authentication;
using System.Security.Cryptography.X509Certificates;

namespace BriteRex
{
    public class ClsSocketSecureData
    {

        public string SocketSend_Recv(string ip, int port, string hostname, string jsonRequest)
        {
            string response = null;
            SslStream stream = null;
            try
            {
                TcpClient client = new TcpClient(ip, port);
                stream = new SslStream(client.GetStream());

                // The TLS handshake must finish before any write; hostname is the name the server
                // certificate is validated against, and a failed check throws into the catch
                // below.
                stream.AuthenticateAsClient(hostname);

                byte[] jsonBytes = System.Text.Encoding.UTF8.GetBytes(jsonRequest);
                stream.Write(jsonBytes, 0, jsonBytes.Length);
                stream.Flush();

                // Read in blocks of 1024
                byte[] buffer = new byte[1024];
                MemoryStream ms = new MemoryStream();
                int bytes;
                bool endReached;

                do
                {
                    bytes = stream.Read(buffer, 0, buffer.Length);
                    ms.Write(buffer, 0, bytes);
                    // A read shorter than the buffer ends the loop, so a reply arriving as 1024,
                    // 1024 and 452 bytes stops after the third read with 2500 bytes collected.
                    endReached = (bytes != buffer.Length);
                } while (!endReached); // On last iteration bytes < buffer.Length

                // Return results as string
                response = System.Text.Encoding.UTF8.GetString(ms.ToArray());
            }
            catch (Exception e)
            {
                // Errors are only printed here, so response stays null and callers must check for
                // it.
                Console.WriteLine(e.ToString());
            }
            finally
            {
                if (null != stream)
                {
                    stream.Dispose();
                }
            }
            return response;
        }        

    }
}

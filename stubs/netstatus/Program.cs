// Stand-in for the vendor's server www.netstatus.example, listening on 127.0.0.1 only and reached
// through http_proxy (the suite's URLs stay as they are):
//   mono netstatus.exe PORT VERSION
// /currentversion/ answers a page whose title is VERSION; /register/ always refuses (its title holds
// no number, so no asset number is ever granted); any other path answers a plain status page.
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;

namespace netstatus
{
	internal sealed class Program
	{
		static void Main(string[] args)
		{
			int port = args.Length > 0 ? int.Parse(args[0]) : 8080;
			string version = args.Length > 1 ? args[1] : "0.0.0";
			TcpListener listener = new TcpListener(IPAddress.Loopback, port);
			listener.Start();
			Console.WriteLine("netstatus on 127.0.0.1:" + port + ", current version " + version);
			while (true)
			{
				using (TcpClient client = listener.AcceptTcpClient())
				{
					try { Answer(client.GetStream(), version); }
					catch (IOException) { }
				}
			}
		}

		static void Answer(NetworkStream stream, string version)
		{
			StreamReader reader = new StreamReader(stream, Encoding.ASCII);
			string[] request = (reader.ReadLine() ?? "").Split(' ');
			while (!string.IsNullOrEmpty(reader.ReadLine())) { }
			// Through a proxy the request line holds the whole URL; only its path counts.
			string path = request.Length > 1 ? request[1] : "/";
			if (path.StartsWith("http://")) path = new Uri(path).AbsolutePath;

			string title, body;
			if (path.StartsWith("/currentversion"))
			{
				title = version;
				body = "Current version of the Client Utility: " + version;
			}
			else if (path.StartsWith("/register"))
			{
				title = "Registration refused";
				body = "This server grants no asset numbers.";
			}
			else
			{
				title = "Network status";
				body = "The network status service is running. Current version: " + version;
			}
			byte[] page = Encoding.UTF8.GetBytes("<html><head><title>" + WebUtility.HtmlEncode(title) + "</title></head><body><table><tr><td>"
				+ WebUtility.HtmlEncode(body) + "</td></tr></table></body></html>");
			byte[] head = Encoding.ASCII.GetBytes("HTTP/1.0 200 OK\r\nContent-Type: text/html; charset=utf-8\r\nContent-Length: " + page.Length + "\r\nConnection: close\r\n\r\n");
			stream.Write(head, 0, head.Length);
			stream.Write(page, 0, page.Length);
		}
	}
}

/*
 * Reads a whole file into memory, then sends its bytes over one TCP connection, logging each step.
 * The arguments are the file path, the host name, and an optional port that defaults to 50000.
 * Connection or send errors are logged and printed, and the process then waits five seconds before
 * the socket is closed.
 */
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;

class TcpSocket
{   
    static void Main(string[] args)
	{
        // Clearing the log first means the file holds only this run's entries.
        Log.deleteLog();
           byte[] data;
            string filePath = args[0];
            Log.AddEntry(String.Format("got file path {0}", args[0]));
            
            using (FileStream SourceStream = new FileStream(filePath, FileMode.Open, FileAccess.Read))
            {
                // Allocate a buffer for reading of the specified size
                int length=(int) SourceStream.Length;
                data = new byte[length];
                int totalCount=0;
                int count=0;
                // Read may return fewer bytes than requested, so the offset advances until Read
                // returns 0. For example, with a 10-byte file, reads of 6 and then 4 fill the
                // buffer, and the next call asks for 0 bytes and returns 0.
                while ((count = SourceStream.Read(data, totalCount, length-totalCount)) > 0) 
                {
                    totalCount=totalCount + count;
                }
                Log.AddEntry(String.Format("read file  {0} and it's of size {1}",args[0], totalCount));

                
            }
            
            String server = args[1];
            int servPort = 50000;
            
            //if explicitly specified then use alternate port
            if (args.Length>2 && !String.IsNullOrEmpty(args[2])) 
                servPort=Int32.Parse(args[2]);
            
            Log.AddEntry(String.Format("server port is {0} ", servPort));

            Socket sock=null;
            try
            {
			sock = new Socket(SocketType.Stream, ProtocolType.Tcp);

			// Uses only the first resolved address, IPv4 or IPv6: the socket is dual-mode.
			IPEndPoint ipep = new IPEndPoint(Dns.GetHostEntry(server).AddressList[0], servPort);

			// Connect to the server
			sock.Connect(ipep);


            Log.AddEntry("Was able to open socket and about to write to it");

            
		
			// Send data to the server
			sock.Send(data, 0, data.Length, SocketFlags.None);
                        Log.AddEntry(String.Format("Fisnhed writing to socket {0} bytes", data.Length));
            
			
            }
            catch (Exception e)
            {
                Log.AddEntry(String.Format("We got an error : {0}",e.Message));
                Console.WriteLine(e.Message);
                // Pauses 5000 ms before the finally block closes the socket and Main returns.
                int nDelay = 5000;
                System.Threading.Thread.Sleep(nDelay);
                    
            }
            finally
            {                
                sock.Close();
                Log.AddEntry("Closed socket");
            
            }


	}
}

namespace GarviLin.Client
{
	public class PacketData
	{
		public PacketData() => buff = new byte[257];

		public System.Net.Sockets.Socket sock;

		public byte[] buff;
	}
}

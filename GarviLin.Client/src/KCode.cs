using System;
using Microsoft.VisualBasic;
using System.IO;
using System.Security.Cryptography;
using System.Text;

namespace GarviLin.Client
{
	public class KCode
	{
		private static SymmetricAlgorithm mCryptProv;
		private static MemoryStream mMemStr;
		public static byte[] GetBytes(byte[] buff, int len)
		{
			if (len > 0)
			{
				byte[] b = new byte[len - 1 + 1];
				checked
				{
					int n = len - 1;
					for (int i = 0; i <= n; i++)
					{
						b[i] = buff[i];
					}
				}
				return b;
			}
			return null;
		}

		public static string GetString(byte[] buff)
		{
			return new string(System.Text.Encoding.ASCII.GetChars(buff));
		}

		public static byte[] GetBytes(string msg)
		{
			checked
			{
				int n = msg.Length;
				byte[] ba = new byte[n - 1 + 1];
				char[] ch = msg.ToCharArray();
				int n3 = n - 1;
				for (int i = 0; i <= n3; i++)
				{
					ba[i] = Convert.ToByte(ch[i]);
				}
				return ba;
			}
		}

		public static byte[] RandomByte()
		{
			Microsoft.VisualBasic.VBMath.Randomize();
			checked
			{
				byte n = (byte)(Math.Round((float)(10f * Microsoft.VisualBasic.VBMath.Rnd())) + 15.0);
				byte[] ba = new byte[n - 1 + 1];
				int n3 = n - 1;
				for (int i = 0; i <= n3; i++)
				{
					ba[i] = (byte)(Math.Round((float)(26f * Microsoft.VisualBasic.VBMath.Rnd())) + 65.0);
				}
				return ba;
			}
		}

		public static byte[] Not_Bit(byte[] ba)
		{
			checked
			{
				int n2 = ba.Length - 1;
				for (int i = 0; i <= n2; i++)
				{
					ba[i] = (byte)(255 - ba[i]);
				}
				return ba;
			}
		}

		public static string To_String(byte[] ba)
		{
			string str = "";
			checked
			{
				int n2 = ba.Length - 1;
				for (int i = 0; i <= n2; i++)
				{
					str = str + ba[i] + ".";
				}
				if (str.Length > 0)
				{
					str = str.Substring(0, str.Length - 1);
				}
				return str;
			}
		}

		private static byte Adding(byte left, byte right)
		{
			int l = (int)left;
			int r = (int)right;
			checked
			{
				if (l + r > 255)
				{
					return (byte)(l + r - 255);
				}
				return (byte)(l + r);
			}
		}

		private static byte Subtracting(byte left, byte right)
		{
			int l = (int)left;
			int r = (int)right;
			checked
			{
				if (l - r < 0)
				{
					return (byte)(l - r + 255);
				}
				return (byte)(l - r);
			}
		}

		public static byte[] Reverse(byte[] ba)
		{
			checked
			{
				byte[] b = new byte[ba.Length - 1 + 1];
				int n = ba.Length - 1;
				for (int i = 0; i <= n; i++)
				{
					b[i] = ba[ba.Length - i - 1];
				}
				return b;
			}
		}

		private static byte[] key()
		{
			byte[] k = Reverse(Key_word);
			k = Not_Bit(k);
			return k;
		}

		public static byte[] Encoding(byte[] ba)
		{
			byte[] k = key();
			checked
			{
				byte[] key = new byte[ba.Length - 1 + 1];
				int j = 0;
				int n2 = key.Length - 1;
				for (int i = 0; i <= n2; i++)
				{
					key[i] = k[j];
					if (j == k.Length - 1)
					{
						j = 0;
					}
					else
					{
						k = Reverse(k);
						j++;
					}
				}
				byte[] b = Reverse(ba);
				int n3 = b.Length - 1;
				for (int i = 0; i <= n3; i++)
				{
					b[i] = Adding(b[i], key[i]);
				}
				return b;
			}
		}

		public static byte[] Decoding(byte[] ba)
		{
			byte[] k = key();
			checked
			{
				byte[] key = new byte[ba.Length - 1 + 1];
				int j = 0;
				int n2 = key.Length - 1;
				for (int i = 0; i <= n2; i++)
				{
					key[i] = k[j];
					if (j == k.Length - 1)
					{
						j = 0;
					}
					else
					{
						k = Reverse(k);
						j++;
					}
				}
				byte[] b = ba;
				int n3 = b.Length - 1;
				for (int i = 0; i <= n3; i++)
				{
					b[i] = Subtracting(b[i], key[i]);
				}
				b = Reverse(b);
				return b;
			}
		}

		public static byte[] Decode(byte[] ba)
		{
			byte[] b = Decoding(ba);
			b = Decoding(b);
			b = Decoding(b);
			return b;
		}

		public static byte[] Encode(byte[] ba)
		{
			byte[] b = Encoding(ba);
			b = Encoding(b);
			b = Encoding(b);
			return b;
		}

		private static string PrivateKey = "PRIVATE_KEY_PLACEHOLDER";

		private static string InitVector = "INIT_VECTOR_PLACEHOLDER";

		private static byte[] GetKey(string str, int len)
		{
			string strKey;
			checked
			{
				if (len < str.Length)
				{
					strKey = str.Substring(0, len);
				}
				else
				{
					strKey = str;
				}
				byte[] ba = new byte[len - 1 + 1];
				char[] ch = strKey.ToCharArray();
				int n2 = strKey.Length - 1;
				for (int i = 0; i <= n2; i++)
				{
					ba[i] = Convert.ToByte(ch[i]);
				}
				return ba;
			}
		}

		public static byte[] EncryptDES(string data)
		{
			try
			{
				mCryptProv = SymmetricAlgorithm.Create("DES");
				mCryptProv.BlockSize = 64;
				mCryptProv.KeySize = 64;
				byte[] key = GetKey(PrivateKey, checked((int)Math.Round(unchecked((double)mCryptProv.KeySize / 8.0))));
				byte[] iv = GetKey(InitVector, checked((int)Math.Round(unchecked((double)mCryptProv.BlockSize / 8.0))));
				mMemStr = new MemoryStream();
				CryptoStream csEncrypt = new CryptoStream(mMemStr, mCryptProv.CreateEncryptor(key, iv), CryptoStreamMode.Write);
				StreamWriter swEncrypt = new StreamWriter(csEncrypt);
				swEncrypt.Write(data);
				swEncrypt.Flush();
				csEncrypt.FlushFinalBlock();
				checked
				{
					byte[] ebuff = new byte[mMemStr.Length - 1L + 1L];
					mMemStr.Position = 0L;
					mMemStr.Read(ebuff, 0, (int)mMemStr.Length);
					return ebuff;
				}
			}
			catch (Exception ex)
			{
				Interaction.MsgBox(ex.Message);
			}
			return null;
		}

		public static string EncryptTripleDES128(string data)
		{
			try
			{
				mCryptProv = SymmetricAlgorithm.Create("3DES");
				mCryptProv.BlockSize = 64;
				mCryptProv.KeySize = 128;
				byte[] key = GetKey(PrivateKey, checked((int)Math.Round(unchecked((double)mCryptProv.KeySize / 8.0))));
				byte[] iv = GetKey(InitVector, checked((int)Math.Round(unchecked((double)mCryptProv.BlockSize / 8.0))));
				mMemStr = new MemoryStream();
				CryptoStream csEncrypt = new CryptoStream(mMemStr, mCryptProv.CreateEncryptor(key, iv), CryptoStreamMode.Write);
				StreamWriter swEncrypt = new StreamWriter(csEncrypt);
				swEncrypt.Write(data);
				swEncrypt.Flush();
				csEncrypt.FlushFinalBlock();
				checked
				{
					byte[] ebuff = new byte[mMemStr.Length - 1L + 1L];
					mMemStr.Position = 0L;
					mMemStr.Read(ebuff, 0, (int)mMemStr.Length);
					System.Text.Encoding asen = System.Text.Encoding.GetEncoding(28591);
					return asen.GetString(ebuff);
				}
			}
			catch (Exception ex)
			{
				Interaction.MsgBox(ex.Message);
			}
			return "";
		}

		public static string EncryptTripleDES192(string data)
		{
			try
			{
				mCryptProv = SymmetricAlgorithm.Create("3DES");
				mCryptProv.BlockSize = 64;
				mCryptProv.KeySize = 192;
				byte[] key = GetKey(PrivateKey, checked((int)Math.Round(unchecked((double)mCryptProv.KeySize / 8.0))));
				byte[] iv = GetKey(InitVector, checked((int)Math.Round(unchecked((double)mCryptProv.BlockSize / 8.0))));
				mMemStr = new MemoryStream();
				CryptoStream csEncrypt = new CryptoStream(mMemStr, mCryptProv.CreateEncryptor(key, iv), CryptoStreamMode.Write);
				StreamWriter swEncrypt = new StreamWriter(csEncrypt);
				swEncrypt.Write(data);
				swEncrypt.Flush();
				csEncrypt.FlushFinalBlock();
				checked
				{
					byte[] ebuff = new byte[mMemStr.Length - 1L + 1L];
					mMemStr.Position = 0L;
					mMemStr.Read(ebuff, 0, (int)mMemStr.Length);
					System.Text.Encoding asen = System.Text.Encoding.GetEncoding(28591);
					return asen.GetString(ebuff);
				}
			}
			catch (Exception ex)
			{
				Interaction.MsgBox(ex.Message);
			}
			return "";
		}

		public static string DecryptDES(byte[] data)
		{
			try
			{
				mCryptProv = SymmetricAlgorithm.Create("DES");
				mCryptProv.BlockSize = 64;
				mCryptProv.KeySize = 64;
				byte[] key = GetKey(PrivateKey, checked((int)Math.Round(unchecked((double)mCryptProv.KeySize / 8.0))));
				byte[] iv = GetKey(InitVector, checked((int)Math.Round(unchecked((double)mCryptProv.BlockSize / 8.0))));
				mMemStr = new MemoryStream(data);
				mMemStr.Position = 0L;
				CryptoStream csDecrypt = new CryptoStream(mMemStr, mCryptProv.CreateDecryptor(key, iv), CryptoStreamMode.Read);
				StreamReader srDecrypt = new StreamReader(csDecrypt);
				string returnStr = srDecrypt.ReadToEnd();
				csDecrypt.Close();
				srDecrypt.Close();
				return returnStr;
			}
			catch (Exception ex)
			{
				Interaction.MsgBox(ex.Message);
			}
			return "";
		}

		public static string DecryptTripleDES128(string data)
		{
			try
			{
				mCryptProv = SymmetricAlgorithm.Create("3DES");
				mCryptProv.BlockSize = 64;
				mCryptProv.KeySize = 128;
				byte[] key = GetKey(PrivateKey, checked((int)Math.Round(unchecked((double)mCryptProv.KeySize / 8.0))));
				byte[] iv = GetKey(InitVector, checked((int)Math.Round(unchecked((double)mCryptProv.BlockSize / 8.0))));
				mMemStr = new MemoryStream(System.Text.Encoding.GetEncoding(28591).GetBytes(data));
				CryptoStream csDecrypt = new CryptoStream(mMemStr, mCryptProv.CreateDecryptor(key, iv), CryptoStreamMode.Read);
				StreamReader srDecrypt = new StreamReader(csDecrypt);
				string returnStr = srDecrypt.ReadToEnd();
				csDecrypt.Close();
				srDecrypt.Close();
				return returnStr;
			}
			catch (Exception ex)
			{
				Interaction.MsgBox(ex.Message);
			}
			return "";
		}

		public static string DecryptTripleDES192(string data)
		{
			try
			{
				mCryptProv = SymmetricAlgorithm.Create("3DES");
				mCryptProv.BlockSize = 64;
				mCryptProv.KeySize = 192;
				byte[] key = GetKey(PrivateKey, checked((int)Math.Round(unchecked((double)mCryptProv.KeySize / 8.0))));
				byte[] iv = GetKey(InitVector, checked((int)Math.Round(unchecked((double)mCryptProv.BlockSize / 8.0))));
				mMemStr = new MemoryStream(System.Text.Encoding.GetEncoding(28591).GetBytes(data));
				CryptoStream csDecrypt = new CryptoStream(mMemStr, mCryptProv.CreateDecryptor(key, iv), CryptoStreamMode.Read);
				StreamReader srDecrypt = new StreamReader(csDecrypt);
				string returnStr = srDecrypt.ReadToEnd();
				csDecrypt.Close();
				srDecrypt.Close();
				return returnStr;
			}
			catch (Exception ex)
			{
				Interaction.MsgBox(ex.Message);
			}
			return "";
		}

		private static byte[] Key_word = new byte[] { 0x01, 0x02, 0x03, 0x04, 0x05, 0x06, 0x07, 0x08 };
	}
}

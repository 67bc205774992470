/*
 * Provides static helpers for encrypting strings and files, hashing strings, and writing encrypted
 * error logs. KeyEncode and KeyDecode form a pair: an MD5 hash of the secret becomes the AES key,
 * and a random IV travels in front of the ciphertext inside one Base64 string. FileEncode and
 * FileDecode wrap that pair around a text file. The CErrorLog overloads append timestamped entries
 * encrypted with KeyEncode, and fall back to CryptKey when no key is given. EncodeRJ256 and
 * DecodeRJ256 are a separate pair that uses 256-bit Rijndael blocks with a key and IV supplied by
 * the caller. Every method catches its own exceptions and returns null, false, a fixed string or,
 * for the loggers, nothing.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Text;
using System.IO;
using System.Security.Cryptography;

namespace EvdeLix
{
	public class Crypto
	{
		/// <summary>
		/// Encrypts Input with RijndaelManaged defaults (128-bit block, CBC, PKCS7) and returns the
		/// Base64 of the IV followed by the ciphertext; KeyDecode reverses it. Empty Input gives
		/// null, and a null Input throws inside the try and also gives null. Example: "abc" is 3
		/// UTF-8 bytes padded to one 16-byte block, so 16 IV bytes plus 16 cipher bytes make 32
		/// bytes, or 44 Base64 characters.
		/// </summary>
		public static string KeyEncode(string Input, string SecretKey)
		{
			string TextReturn;
			try
			{
				string Base64message = string.Empty;
				bool flag = Input.Length < 1;
				if (flag)
				{
					TextReturn = null;
				}
				else
				{
					RijndaelManaged RijndaelCipher = new RijndaelManaged();
					MD5CryptoServiceProvider MD5Provider = new MD5CryptoServiceProvider();
					// MD5 always yields 16 bytes, so a SecretKey of any length maps to a valid
					// 128-bit key.
					byte[] EncryptionKey = MD5Provider.ComputeHash(Encoding.UTF8.GetBytes(SecretKey));
					MD5Provider.Clear();
					RijndaelCipher.Key = EncryptionKey;
					// A fresh IV on each call makes the same input and key give different output
					// each time. The IV is written first, unencrypted, so that the decoder can
					// recover it.
					RijndaelCipher.GenerateIV();
					byte[] IV = RijndaelCipher.IV;
					MemoryStream BlockStream = new MemoryStream();
					BlockStream.Write(IV, 0, IV.Length);
					CryptoStream CipherStream = new CryptoStream(BlockStream, RijndaelCipher.CreateEncryptor(), CryptoStreamMode.Write);
					byte[] UnicodeText = Encoding.UTF8.GetBytes(Input);
					CipherStream.Write(UnicodeText, 0, UnicodeText.Length);
					// FlushFinalBlock writes the padded last block; reading BlockStream before
					// this call would miss that block.
					CipherStream.FlushFinalBlock();
					byte[] Message = BlockStream.ToArray();
					Base64message = Convert.ToBase64String(Message);
					CipherStream.Close();
					RijndaelCipher.Clear();
					bool flag2 = Base64message.Length < 1;
					if (flag2)
					{
						TextReturn = null;
					}
					else
					{
						TextReturn = Base64message;
					}
				}
			}
			catch (Exception ex)
			{
				// ProjectData records the exception in the Visual Basic Err object and then clears
				// it, so the only visible effect is the null result.
				ProjectData.SetProjectError(ex);
				Exception exc = ex;
				TextReturn = null;
				ProjectData.ClearProjectError();
			}
			return TextReturn;
		}
		/// <summary>
		/// Reverses KeyEncode: it decodes the Base64, takes the first 16 bytes as the IV and
		/// decrypts the rest with the key derived by MD5. Bad Base64, a message too short to hold
		/// the IV, or a wrong key that usually breaks the padding all end in the catch and return
		/// null. A plaintext that decrypts to empty also returns null.
		/// </summary>
		public static string KeyDecode(string Input, string SecretKey)
		{
			string DecodedText;
			try
			{
				string Output = string.Empty;
				bool flag = Input.Length < 1;
				if (flag)
				{
					DecodedText = null;
				}
				else
				{
					RijndaelManaged RijndaelCipher = new RijndaelManaged();
					int nLength = 16;
					MD5CryptoServiceProvider MD5Provider = new MD5CryptoServiceProvider();
					byte[] EncryptionKey = MD5Provider.ComputeHash(Encoding.UTF8.GetBytes(SecretKey));
					MD5Provider.Clear();
					byte[] Message = Convert.FromBase64String(Input);
					MemoryStream BlockStream = new MemoryStream(Message);
					byte[] PassIV = new byte[16];
					// Reading the IV moves BlockStream to offset 16, so the CryptoStream built on
					// it starts at the ciphertext.
					BlockStream.Read(PassIV, 0, nLength);
					RijndaelCipher.IV = PassIV;
					RijndaelCipher.Key = EncryptionKey;
					CryptoStream CipherStream = new CryptoStream(BlockStream, RijndaelCipher.CreateDecryptor(), CryptoStreamMode.Read);
					// The buffer is the ciphertext length plus one. Removing the padding leaves
					// the plaintext shorter than the ciphertext, so it fits, and DecryptCount
					// trims the unused tail. Example: a 32-byte message gets a 17-byte buffer, and
					// "abc" gives DecryptCount 3.
					byte[] UnicodeText = new byte[checked((int)(BlockStream.Length - (long)nLength)) + 1];
					int DecryptCount = CipherStream.Read(UnicodeText, 0, UnicodeText.Length);
					Output = Encoding.UTF8.GetString(UnicodeText, 0, DecryptCount);
					CipherStream.Close();
					RijndaelCipher.Clear();
					bool flag2 = Output.Length < 1;
					if (flag2)
					{
						DecodedText = null;
					}
					else
					{
						DecodedText = Output;
					}
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception exc = ex;
				DecodedText = null;
				ProjectData.ClearProjectError();
			}
			return DecodedText;
		}
		/// <summary>
		/// Returns the MD5 of the UTF-8 bytes of Input as 32 uppercase hex characters; a null Input
		/// returns null through the catch.
		/// </summary>
		public static string MD5Encode(string Input)
		{
			string CodedText;
			try
			{
				
				byte[] InputBytes = Encoding.UTF8.GetBytes(Input);
				MD5CryptoServiceProvider MP5Provider = new MD5CryptoServiceProvider();
				byte[] HashBytes = MP5Provider.ComputeHash(InputBytes);
				string HashString = string.Empty;
				int first = 0;
				int last = HashBytes.Length - 1;
				int i = first;
				while (i <= last)
				{
					// PadLeft keeps two digits per byte: byte 10 gives "A", which is padded to
					// "0A".
					HashString += Conversion.Hex(HashBytes[i]).PadLeft(2, '0');
					i++;
				}
				bool flag = HashString.Length < 1;
				if (flag)
				{
					CodedText = null;
				}
				else
				{
					CodedText = HashString.ToUpper();
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception exc = ex;
				CodedText = null;
				ProjectData.ClearProjectError();
			}
			return CodedText;
		}
		
		
		/// <summary>
		/// Returns the SHA-1 of Input as 40 uppercase hex characters. Encoding.ASCII turns any
		/// non-ASCII character into '?', so inputs that differ only in such characters give the
		/// same hash.
		/// </summary>
		public static string SHA1Encode(string Input)
		{
			string result;
			try
			{
				SHA1CryptoServiceProvider objSHA1 = new SHA1CryptoServiceProvider();
				string strSHA1 = "";
				string tmpHex = "";
				byte[] InputBytes = Encoding.ASCII.GetBytes(Input);
				byte[] array = objSHA1.ComputeHash(InputBytes);
				int first = 0;
				int last = array.Length - 1;
				int index = first;
				// The index == last test runs after each append, so the loop runs once per byte;
				// the 20-byte hash is never empty.
				for (;;)
				{
					tmpHex = Conversion.Hex(array[index]);
					if (Strings.Len(tmpHex) == 1)
					{
						tmpHex = "0" + tmpHex;
					}
					strSHA1 += tmpHex;
					if (index == last)
					{
						break;
					}
					index++;
				}
				result = strSHA1;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				result = null;
				ProjectData.ClearProjectError();
			}
			return result;
		}
		/// <summary>
		/// Decrypts Base64 text with Rijndael in CBC mode, using a 256-bit block and zero padding,
		/// with the ASCII bytes of sKEY and sIV as key and IV. The IV must be 32 bytes and the key
		/// 16, 24 or 32 bytes, or CreateDecryptor throws and null is returned.
		/// </summary>
		public static string DecodeRJ256(string sKEY, string sIV, string text)
		{
			checked
			{
				string result;
				try
				{
					string md5Message = text;
					RijndaelManaged RijndaelCipher = new RijndaelManaged();
					RijndaelCipher.Padding = PaddingMode.Zeros;
					RijndaelCipher.Mode = CipherMode.CBC;
					RijndaelCipher.KeySize = 256;
					RijndaelCipher.BlockSize = 256;
					byte[] bKey = Encoding.ASCII.GetBytes(sKEY);
					byte[] bIV = Encoding.ASCII.GetBytes(sIV);
					ICryptoTransform decryptor = RijndaelCipher.CreateDecryptor(bKey, bIV);
					byte[] byte_in = Convert.FromBase64String(md5Message);
					// Decrypted data never exceeds the input length, so any unread tail of this
					// buffer stays zero and is trimmed together with the padding.
					byte[] byte_out = new byte[byte_in.Length + 1];
					MemoryStream msDecrypt = new MemoryStream(byte_in);
					CryptoStream csDecrypt = new CryptoStream(msDecrypt, decryptor, CryptoStreamMode.Read);
					csDecrypt.Read(byte_out, 0, byte_out.Length);
					// Zero padding cannot be told apart from data, so every trailing zero byte is
					// dropped, including any that belonged to the text. Example: "hi" encrypts to
					// 32 bytes, the 33-byte buffer holds "hi" and 31 zeros, and the loop shrinks
					// it one byte at a time down to 2. CopyArray keeps the leading bytes of the
					// old array in the shorter one.
					int i = byte_out.Length - 1;
					while (i >= 0)
					{
						if (byte_out[i] != 0)
						{
							break;
						}
						byte_out = (byte[])Utils.CopyArray(byte_out, new byte[i - 1 + 1]);
						i--;
					}
					result = Encoding.ASCII.GetString(byte_out);
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					Exception exc = ex;
					result = null;
					ProjectData.ClearProjectError();
				}
				return result;
			}
		}
		/// <summary>
		/// Encrypts the ASCII bytes of text with the same Rijndael settings as DecodeRJ256 and
		/// returns Base64. Zero padding fills the data to a multiple of 32 bytes, so "hi" becomes
		/// one 32-byte block, or 44 characters. A text whose length is already a multiple of 32
		/// gets no extra block.
		/// </summary>
		public static string EncodeRJ256(string sKEY, string sIV, string text)
		{
			string result;
			try
			{
				string msg = text;
				RijndaelManaged RijndaelCipher = new RijndaelManaged();
				RijndaelCipher.Padding = PaddingMode.Zeros;
				RijndaelCipher.Mode = CipherMode.CBC;
				RijndaelCipher.KeySize = 256;
				RijndaelCipher.BlockSize = 256;
				byte[] bKey = Encoding.ASCII.GetBytes(sKEY);
				byte[] bIV = Encoding.ASCII.GetBytes(sIV);
				ICryptoTransform encryptor = RijndaelCipher.CreateEncryptor(bKey, bIV);
				MemoryStream msDecrypt = new MemoryStream();
				CryptoStream csDecrypt = new CryptoStream(msDecrypt, encryptor, CryptoStreamMode.Write);
				byte[] byte_in = Encoding.ASCII.GetBytes(msg);
				csDecrypt.Write(byte_in, 0, byte_in.Length);
				csDecrypt.FlushFinalBlock();
				byte[] byte_out = msDecrypt.ToArray();
				result = Convert.ToBase64String(byte_out);
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception exc = ex;
				result = null;
				ProjectData.ClearProjectError();
			}
			return result;
		}
		/// <summary>
		/// Reads the whole file in the system default encoding, removes CRLF pairs so that Base64
		/// split across lines still decodes, and passes the result to KeyDecode. A missing or empty
		/// file returns null; if KeyDecode returns null, msg.Length throws and the catch also
		/// returns null.
		/// </summary>
		public static string FileDecode(string Filepath, string Key)
		{
			string FileTextDecoded;
			try
			{
				bool flag = !File.Exists(Filepath);
				if (flag)
				{
					FileTextDecoded = null;
				}
				else
				{
					string FileText = "";
					string msg = "";
					StreamReader objStreamReader = new StreamReader(Filepath, Encoding.Default);
					FileText = Convert.ToString(objStreamReader.ReadToEnd());
					objStreamReader.Close();
					flag = FileText.Length > 0;
					if (flag)
					{
						bool flag2 = FileText.Contains("\r\n");
						if (flag2)
						{
							FileText = FileText.Replace("\r\n", "");
						}
						msg = Crypto.KeyDecode(FileText, Key);
						flag2 = msg.Length > 0;
						if (flag2)
						{
							FileTextDecoded = msg;
						}
						else
						{
							FileTextDecoded = null;
						}
					}
					else
					{
						FileTextDecoded = null;
					}
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception exc = ex;
				FileTextDecoded = null;
				ProjectData.ClearProjectError();
			}
			return FileTextDecoded;
		}
		/// <summary>
		/// Writes KeyEncode of Text to FilePath, replacing any existing file, so that FileDecode
		/// can read it back with the same Key. Null or empty Text returns false without touching
		/// the file, and any I/O failure also returns false.
		/// </summary>
		public static bool FileEncode(string Text, string Key, string FilePath)
		{
			bool flag = false;
			checked
			{
				try
				{
					string Msg = "";
					bool flag2 = Information.IsNothing(Text);
					if (flag2)
					{
						flag = false;
					}
					else
					{
						flag2 = Text.Length < 1;
						if (flag2)
						{
							flag = false;
						}
						else
						{
							Msg = Crypto.KeyEncode(Text, Key);
							StreamWriter obStreamWriter = new StreamWriter(FilePath);
							obStreamWriter.Write(Msg);
							obStreamWriter.Close();
							flag = true;
						}
					}
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					Exception exc = ex;
					flag = false;
					ProjectData.ClearProjectError();
				}
				return flag;
			}
		}
		/// <summary>
		/// Formats the current local time as day.month.year hours:minutes:seconds, padding every
		/// field except the year to two digits, so day 5 becomes "05". Each part reads
		/// DateAndTime.Now separately.
		/// </summary>
		public static string DateTimeString()
		{
			string result;
			try
			{
				result = string.Concat(new string[]
				{
					Conversions.ToString(DateAndTime.Now.Day).PadLeft(2, '0'),
					".",
					Conversions.ToString(DateAndTime.Now.Month).PadLeft(2, '0'),
					".",
					Conversions.ToString(DateAndTime.Now.Year),
					" ",
					Conversions.ToString(DateAndTime.Now.Hour).PadLeft(2, '0'),
					":",
					Conversions.ToString(DateAndTime.Now.Minute).PadLeft(2, '0'),
					":",
					Conversions.ToString(DateAndTime.Now.Second).PadLeft(2, '0')
				});
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception exc = ex;
				result = "-- // --";
				ProjectData.ClearProjectError();
			}
			return result;
		}
		/// <summary>
		/// Builds a four-digit code from today's date. Jahr is the last two digits of the year, so
		/// Sum lies between 1003 and 5890 and always has four digits. The digits are then taken in
		/// the order 3, 1, 0, 2, so a Sum of 2497 gives "7429". Errors go to the CErrorLog overload
		/// that takes an exception.
		/// </summary>
		public string GetGeheimcode()
		{
			checked
			{
				string result;
				try
				{
					string Text = "";
					int Day = DateAndTime.Now.Day;
					int Monat = DateAndTime.Now.Month;
					int Jahr = Conversions.ToInteger(DateAndTime.Now.Year.ToString().Substring(2, 2));
					long Sum = (long)(Day * 21 + Monat * 72 + (Jahr + 26) * 35);
					Text = Sum.ToString().Substring(3, 1) + Sum.ToString().Substring(1, 1) + Sum.ToString().Substring(0, 1) + Sum.ToString().Substring(2, 1);
					bool flag = Text.Length > 0;
					if (flag)
					{
						result = Text;
					}
					else
					{
						result = "1234567890qwertzuiop";
					}
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					Exception exc = ex;
					CErrorLog(exc, "");
					result = "qwertzuiop1234567890";
					ProjectData.ClearProjectError();
				}
				return result;
			}
		}
		/// <summary>
		/// Appends one entry to the log: a header line with the timestamp, then errortext encrypted
		/// with KeyEncode on its own line, so each entry can be decoded on its own. An empty path
		/// falls back to errorlog.lcr in the startup folder, and an empty key falls back to
		/// CryptKey. Any failure is swallowed.
		/// </summary>
		public static void CErrorLog(string errortext, string ErrorFilePath = "", string CryptoKey = "")
		{
			try
			{
				string Errorpath = ErrorFilePath;
				bool flag = Strings.Len(Errorpath) == 0;
				if (flag)
				{
					Errorpath = System.Windows.Forms.Application.StartupPath + "\\errorlog.lcr";
				}
				flag = Strings.Len(CryptoKey) == 0;
				if (flag)
				{
					CryptoKey = Crypto.CryptKey;
				}
				// Append mode keeps earlier entries; the written text is only the ASCII header and
				// Base64, which Windows-1252 holds unchanged.
				StreamWriter objStreamWriter = new StreamWriter(Errorpath, true, Encoding.GetEncoding(1252));
				objStreamWriter.WriteLine("*~..~* " + Crypto.DateTimeString() + " *~..~*");
				objStreamWriter.WriteLine(Crypto.KeyEncode(errortext, CryptoKey));
				objStreamWriter.Close();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception exc = ex;
				ProjectData.ClearProjectError();
			}
		}
		/// <summary>
		/// Writes the same entry format, but logs exc.ToString() and always uses errorlog.lcr in
		/// the startup folder.
		/// </summary>
		public static void CErrorLog(Exception exc, string CryptoKey = "")
		{
			try
			{
				string ErrorFilePath = System.Windows.Forms.Application.StartupPath + "\\errorlog.lcr";
				bool flag = Strings.Len(CryptoKey) == 0;
				if (flag)
				{
					CryptoKey = Crypto.CryptKey;
				}
				StreamWriter objStreamWriter = new StreamWriter(ErrorFilePath, true, Encoding.GetEncoding(1252));
				objStreamWriter.WriteLine("*~..~* " + Crypto.DateTimeString() + " *~..~*");
				objStreamWriter.WriteLine(Crypto.KeyEncode(exc.ToString(), CryptoKey));
				objStreamWriter.Close();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception exc2 = ex;
				ProjectData.ClearProjectError();
			}
		}
		/// <summary>
		/// Logs exc.ToString() to ErrorFilePath with no fallback path; an empty path makes
		/// StreamWriter throw, and the catch swallows that.
		/// </summary>
		public static void CErrorLog(string ErrorFilePath, Exception exc, string CryptoKey = "")
		{
			try
			{
				string Errorpath = ErrorFilePath;
				bool flag = Strings.Len(CryptoKey) == 0;
				if (flag)
				{
					CryptoKey = Crypto.CryptKey;
				}
				StreamWriter objStreamWriter = new StreamWriter(Errorpath, true, Encoding.GetEncoding(1252));
				objStreamWriter.WriteLine("*~..~* " + Crypto.DateTimeString() + " *~..~*");
				objStreamWriter.WriteLine(Crypto.KeyEncode(exc.ToString(), CryptoKey));
				objStreamWriter.Close();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				Exception exc2 = ex;
				ProjectData.ClearProjectError();
			}
		}
		/// <summary>
		/// Default key for the CErrorLog overloads when CryptoKey is empty; reading such a log back
		/// needs KeyDecode with this same key.
		/// </summary>
		protected static string CryptKey = "<CRYPT_KEY>";
	}
}

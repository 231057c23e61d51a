/*
 * Keeps text in Shift_JIS files, either as plain text or encrypted with Rijndael under a key and
 * IV derived from a password. saveConf_Encry encrypts the text and writes it as a Base64 line.
 * loadConf_Encry reads the file through loadData and then decrypts it. EncryptString and
 * DecryptString both call GenerateKeyFromPassword with the same salt and iteration count, so one
 * password always yields the same key and IV in both directions. Exceptions inside the try blocks
 * come back as false or an empty string, not as thrown errors.
 */
using System;
using System.Text;
using System.Security.Cryptography;
using Microsoft.VisualBasic.CompilerServices;

namespace ToolJaltalorBase
{
    public class EncryFile
    {
        public EncryFile()
        {
        }
        /// <summary>
        /// Encrypts str with passWord and overwrites path with the Base64 text plus a line break.
        /// Returns true once writing finishes.
        /// </summary>
        public bool saveConf_Encry(string path, string str, string passWord)
        {
            bool returnValue;
            // The writer is opened before the try, so an exception from creating it reaches the
            // caller rather than becoming false.
            var sw = new System.IO.StreamWriter(path, false, Encoding.GetEncoding("Shift_Jis"));
            var sbWritingText = new StringBuilder();
            try
            {
                using (sw)
                {
                    sbWritingText.Append(EncryptString(str, passWord));
                    sw.WriteLine(sbWritingText.ToString());
                    sw.Close();
                }
                returnValue = true;
            }
            catch (Exception ex)
            {
                returnValue = false;
            }
            return returnValue;
        }
        /// <summary>
        /// Returns true whenever the file could be read, even when decryption gives back an empty
        /// string, so callers must still check str.
        /// </summary>
        public bool loadConf_Encry(string path, ref string str, string passWord)
        {
            if (loadData(path, ref str))
            {
                str = DecryptString(str, passWord);
                return true;
            }
            else
            {
                return false;
            }
        }
        /// <summary>
        /// Reads the whole file as Shift_JIS into str; on any exception it returns false and leaves
        /// str as it was.
        /// </summary>
        public bool loadData(string Filepath, ref string str)
        {
            bool returnValue;
            try
            {
                using (var sr = new System.IO.StreamReader(Filepath, Encoding.GetEncoding("Shift_Jis")))
                {
                    str = sr.ReadToEnd();
                    sr.Close();
                }
            }
            catch (Exception ex)
            {
                returnValue = false;
                return returnValue;
            }
            returnValue = true;
            return returnValue;
        }
        /// <summary>
        /// Writes str unencrypted, overwriting the file; WriteLine appends a line break.
        /// </summary>
        public bool saveData(string Filepath, string str)
        {
            bool returnValue;
            try
            {
                using (var sw = new System.IO.StreamWriter(Filepath, false, Encoding.GetEncoding("Shift_Jis")))
                {
                    sw.WriteLine(str);
                    sw.Close();
                }
            }
            catch (Exception ex)
            {
                returnValue = false;
                return returnValue;
            }

            return true;
        }

        private static string EncryptString(string sourceString, string password)
        {
            string returnValue;
            var enc = default(RijndaelManaged);
            byte[] key = default, iv = default;
            byte[] bs, encrypted;
            // Empty input returns empty without touching the cipher; the VB comparison also treats
            // null as empty.
            if (Operators.CompareString("", sourceString, false) == 0)
            {
                return "";
            }

            try
            {
                enc = new RijndaelManaged();
                // With RijndaelManaged defaults of a 256-bit key and a 128-bit block, this asks
                // for 32 key bytes and 16 IV bytes.
                GenerateKeyFromPassword(password, enc.KeySize, ref key, enc.BlockSize, ref iv);
                enc.Key = key;
                enc.IV = iv;
                bs = Encoding.UTF8.GetBytes(sourceString);
                var trans = enc.CreateEncryptor();
                // Default padding fills out the last block, so 5 UTF-8 bytes become one 16-byte
                // block, which is 24 Base64 characters.
                encrypted = trans.TransformFinalBlock(bs, 0, bs.Length);
                trans.Dispose();
                returnValue = Convert.ToBase64String(encrypted);
            }
            catch (Exception ex)
            {
                returnValue = "";
            }

            return returnValue;
        }

        private static string DecryptString(string sourceString, string password)
        {
            string returnValue;
            var enc = default(RijndaelManaged);
            byte[] key = default, iv = default;
            byte[] bs, decrypted;
            if (Operators.CompareString("", sourceString, false) == 0)
            {
                return "";
            }

            try
            {
                enc = new RijndaelManaged();
                GenerateKeyFromPassword(password, enc.KeySize, ref key, enc.BlockSize, ref iv);
                enc.Key = key;
                enc.IV = iv;
                // FromBase64String skips white space, so the line break that saveConf_Encry wrote
                // does not disturb decoding; a wrong password or corrupt text throws and yields
                // "".
                bs = Convert.FromBase64String(sourceString);
                var trans = enc.CreateDecryptor();
                decrypted = trans.TransformFinalBlock(bs, 0, bs.Length);
                trans.Dispose();
                returnValue = Encoding.UTF8.GetString(decrypted);
            }
            catch (Exception ex)
            {
                returnValue = "";
            }

            return returnValue;
        }

        /// <summary>
        /// Derives the key and IV with PBKDF2 from the password, a fixed salt and 1000 iterations,
        /// so the same password always gives the same pair.
        /// </summary>
        private static void GenerateKeyFromPassword(string password, int keySize, ref byte[] key, int blockSize, ref byte[] iv)
        {
            byte[] salt;
            Rfc2898DeriveBytes kd;
            try
            {
                salt = Encoding.UTF8.GetBytes("saltは必ず8バイト以上");
                kd = new Rfc2898DeriveBytes(password, salt);
                kd.IterationCount = 1000;
                key = kd.GetBytes(keySize / 8);
                // The second GetBytes continues the derived stream, so the IV is bytes 33–48
                // rather than a copy of the key; if derivation throws, key and iv stay null and
                // the caller's assignment fails into its own catch.
                iv = kd.GetBytes(blockSize / 8);
            }
            catch (Exception ex)
            {
            }
        }
    }
}

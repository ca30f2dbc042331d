/*
 * Computes MD5 digests of a string in two independent forms, Base64 over UTF-16 bytes or lowercase
 * hex over UTF-7 bytes, so the same text gives unrelated outputs.
 */
using System;
using System.Text;
using Microsoft.VisualBasic;
namespace jaldebex
{
	
	internal static class modMD5
	{
		public static string Hash(ref string strMessage)
		{
			byte[] bytValue, bytHash;
			string Result;
			
            UnicodeEncoding objUnicode = new UnicodeEncoding();
			// Two bytes per character, little-endian, so "a" is hashed as 61 00.
			bytValue = objUnicode.GetBytes(strMessage);
			
			System.Security.Cryptography.MD5CryptoServiceProvider objMD5 = new System.Security.Cryptography.MD5CryptoServiceProvider();
			bytHash = objMD5.ComputeHash(bytValue);
			// The 16-byte digest becomes 24 Base64 characters ending in "==".
			Result = Convert.ToBase64String(bytHash);
			
			return Result;
		}
        //加密,返回32位长度md5加密串小写
        public static string ComputeHash(ref string strMessage)
        {
            string result;
            UTF7Encoding x = new UTF7Encoding();
            byte[] data;
            System.Security.Cryptography.MD5CryptoServiceProvider md5Hasher = new System.Security.Cryptography.MD5CryptoServiceProvider();
            data = md5Hasher.ComputeHash(x.GetBytes(strMessage));
            result = BitConverter.ToString(data);
            // BitConverter gives pairs like "AB-CD-..."; dropping the dashes leaves 32 hex
            // characters.
            result = result.Replace("-", "").ToLower();
            return result;
        }
	}
}

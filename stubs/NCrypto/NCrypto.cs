// Stand-in for the NCrypto library, which no registry serves, with only the members that
// 010_TestSecureString calls. Its SecureString hands on to System.Security.SecureString; its credential
// prompt, a Windows system dialog there, is a plain console prompt here.
using System;
using System.Runtime.InteropServices;

namespace NCrypto.Security.Cryptography
{
    public class SecureString
    {
        private readonly System.Security.SecureString value = new System.Security.SecureString();

        public void AppendChar(char c)
        {
            value.AppendChar(c);
        }

        public void InsertAt(int index, char c)
        {
            value.InsertAt(index, c);
        }

        public void RemoveAt(int index)
        {
            value.RemoveAt(index);
        }

        public void SetAt(int index, char c)
        {
            value.SetAt(index, c);
        }

        public static IntPtr SecureStringToGlobalAllocUni(SecureString s)
        {
            return Marshal.SecureStringToGlobalAllocUnicode(s.value);
        }

        public static void ZeroFreeGlobalAllocUni(IntPtr ptr)
        {
            Marshal.ZeroFreeGlobalAllocUnicode(ptr);
        }

        internal void Dispose()
        {
            value.Dispose();
        }
    }

    public sealed class SecureCredential : IDisposable
    {
        private readonly SecureString password;

        internal SecureCredential(SecureString password)
        {
            this.password = password;
        }

        public SecureString Password
        {
            get { return password; }
        }

        public void Dispose()
        {
            password.Dispose();
        }
    }

    public static class UICredentialsHelper
    {
        /// <summary>
        /// Shows the caption and message, then reads a user name and a password; an empty user name
        /// cancels and gives null.
        /// </summary>
        public static SecureCredential PromptForSecureCredentials(string caption, string message)
        {
            Console.WriteLine(caption);
            Console.WriteLine(message);
            Console.Write("User name: ");
            if (string.IsNullOrEmpty(Console.ReadLine()))
                return null;
            Console.Write("Password: ");
            SecureString password = new SecureString();
            foreach (char c in Console.ReadLine() ?? "")
                password.AppendChar(c);
            return new SecureCredential(password);
        }
    }
}

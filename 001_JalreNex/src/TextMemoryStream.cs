/*
 * A MemoryStream holding UTF-8 text. ToString decodes the whole buffer whatever Position is, and
 * Write(string) writes encoded bytes at the current position.
 */
using System.IO;
using System.Text;

namespace JalreNex
{
    public class TextMemoryStream : MemoryStream
    {
        public TextMemoryStream() { }
        public TextMemoryStream(string text) : base(Encoding.UTF8.GetBytes(text??string.Empty)) {}

        public override string ToString()
        {
            return Encoding.UTF8.GetString(ToArray()); 
        }

        public void Write(string text) {
            var buffer = Encoding.UTF8.GetBytes(text);
            base.Write(buffer, 0, buffer.Length);
        }
    }
}

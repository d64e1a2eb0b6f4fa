// The two classes that Comm.cs calls to hide its About-box strings and image from a reader.
// Nothing here decodes them: b.s gives back the number's own text and a.ea a blank image.
using System.Drawing;

namespace Comm64
{
	internal static class b
	{
		internal static string s(int id)
		{
			return id.ToString();
		}
	}

	internal static class a
	{
		internal static object ea()
		{
			return new Bitmap(1, 1);
		}
	}
}

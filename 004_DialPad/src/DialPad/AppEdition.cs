/*
 * Groups the three edition names as string constants; the struct holds no instance data.
 */
using System.Windows.Forms;

namespace DialPad
{
	public struct AppEdition
	{
		public const string LightEdition = "Light Edition";
        public const string StandardEdition = "Standard Edition";
        public const string ProfessionalEdition = "Professional Edition";
	}
}

/*
 * Holds four per-channel float scale factors, each starting at 1.
 */
namespace CameraManagerNet {
    public class sColorPrescalarM
    {
        public sColorPrescalarM(){
            R = 1f;
            G1 = 1f;
            G2 = 1f;
            B = 1f;
        }
		public float R;
		public float G1;
		public float G2;
		public float B;
    }
}

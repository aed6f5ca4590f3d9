/*
 * Starts as an identity 3x3 matrix, stored flat in nine floats with ones at indices 0, 4 and 8,
 * plus three zero offsets.
 */
namespace CameraManagerNet {
    public class sColorMatrixM {
		public float[] ColorMatrixCoefficients = new float[9]; // 3x3 coef matrix
		public float[] ColorOffsetCoefficients = new float[3]; // 3x1 coef matrix
		
        public sColorMatrixM(){
            // These loops restate the zeros that new float arrays already hold. The diagonal is
            // set afterward.
            for (int i = 0; i < 9; i++){
                ColorMatrixCoefficients[i] = 0f;
            }
            for (int i = 0; i < 3; i++){
                ColorOffsetCoefficients[i] = 0f;
            }
            ColorMatrixCoefficients[0] = 1f;
            ColorMatrixCoefficients[4] = 1f;
            ColorMatrixCoefficients[8] = 1f;
        }

	}
}

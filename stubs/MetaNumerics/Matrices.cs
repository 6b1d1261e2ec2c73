// Stand-in for Meta.Numerics.Matrices (the real library is not served by NuGet here): only the
// members that Bratemex.MyMath.SolveLinearEquations calls, plus what a caller needs to fill a
// matrix and a vector. The LU decomposition and the solve are real (partial pivoting).
using System;

namespace Meta.Numerics.Matrices
{
    public sealed class ColumnVector
    {
        private readonly double[] values;

        public ColumnVector(int dimension)
        {
            values = new double[dimension];
        }

        public ColumnVector(params double[] entries)
        {
            values = (double[])entries.Clone();
        }

        public int Dimension
        {
            get { return values.Length; }
        }

        public double this[int index]
        {
            get { return values[index]; }
            set { values[index] = value; }
        }
    }

    public sealed class SquareMatrix
    {
        private readonly double[,] values;

        public SquareMatrix(int dimension)
        {
            values = new double[dimension, dimension];
        }

        public int Dimension
        {
            get { return values.GetLength(0); }
        }

        public double this[int row, int column]
        {
            get { return values[row, column]; }
            set { values[row, column] = value; }
        }

        /// <summary>
        /// Doolittle decomposition with row pivoting, PA = LU; a singular matrix throws.
        /// </summary>
        public SquareLUDecomposition LUDecomposition()
        {
            int n = Dimension;
            double[,] lu = (double[,])values.Clone();
            int[] permutation = new int[n];
            for (int i = 0; i < n; i++) permutation[i] = i;
            for (int k = 0; k < n; k++)
            {
                int pivot = k;
                for (int i = k + 1; i < n; i++)
                    if (Math.Abs(lu[i, k]) > Math.Abs(lu[pivot, k])) pivot = i;
                if (lu[pivot, k] == 0.0) throw new DivideByZeroException("The matrix is singular.");
                if (pivot != k)
                {
                    for (int j = 0; j < n; j++)
                    {
                        double t = lu[k, j]; lu[k, j] = lu[pivot, j]; lu[pivot, j] = t;
                    }
                    int p = permutation[k]; permutation[k] = permutation[pivot]; permutation[pivot] = p;
                }
                for (int i = k + 1; i < n; i++)
                {
                    lu[i, k] /= lu[k, k];
                    for (int j = k + 1; j < n; j++) lu[i, j] -= lu[i, k] * lu[k, j];
                }
            }
            return new SquareLUDecomposition(lu, permutation);
        }
    }

    public sealed class SquareLUDecomposition
    {
        private readonly double[,] lu;
        private readonly int[] permutation;

        internal SquareLUDecomposition(double[,] lu, int[] permutation)
        {
            this.lu = lu;
            this.permutation = permutation;
        }

        /// <summary>
        /// Solves A x = rhs by forward and back substitution.
        /// </summary>
        public ColumnVector Solve(ColumnVector rhs)
        {
            int n = permutation.Length;
            if (rhs.Dimension != n) throw new ArgumentException("The vector does not fit the matrix.");
            ColumnVector x = new ColumnVector(n);
            for (int i = 0; i < n; i++)
            {
                double s = rhs[permutation[i]];
                for (int j = 0; j < i; j++) s -= lu[i, j] * x[j];
                x[i] = s;
            }
            for (int i = n - 1; i >= 0; i--)
            {
                double s = x[i];
                for (int j = i + 1; j < n; j++) s -= lu[i, j] * x[j];
                x[i] = s / lu[i, i];
            }
            return x;
        }
    }
}

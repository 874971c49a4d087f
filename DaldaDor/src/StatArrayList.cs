using System;
using System.Collections;

namespace DaldaDor
{
	//StatArrayList class
	public class StatArrayList : ArrayList
	{
		/// <summary>
		/// Result of GetStats. nMin is the histogram origin, which is 0 when built with
		/// withMinimZero; nMinReal is the smallest stored value.
		/// </summary>
		public struct Stats
		{
			public long	ArithmeticAverage;
			public long	PonderatedAverage;
			public long	ModalValue;
			public long	MedianValue;
			public int		MedianLocation;
			public int	nModal;
			public int	nMedian;
			public int	nCount;
			public int	nMax;
			public int	nMin;
			public int	nMinReal;
			public double 	StandardDeviation;
			public double	Dispersion;
			public double	VariationCoefficient;
			public double	AsymmetryCoefficient;
			public double	ZeroValues;
			
		}

		private int _max;							// maximum
		private int _min;							// minimum
		private int _minReal;						// minimum real
		private int _zeroValues;					// count how many null values in the statistic
		private long _sum;							// sum of the values
		private double _avg;							// average
		private int _nr;							// number of intervals
		private int[] _fa;							// absolut frequency
		private double[] _fr;						// relativ frequency
		private double[] _centrul;					// centers of the intervals

		private int interval;

		/// <summary>
		/// Every element of al must be a boxed int, or the casts below throw InvalidCastException.
		/// </summary>
		public StatArrayList(ArrayList al, int nr_of_intervals):base()
		{
			
			this.Clear();
			this.AddRange(al);
			
			_nr=nr_of_intervals;
			_fa=new int[_nr];
			_fr=new double[_nr];
			_centrul=new double[_nr];
			
			#region compute mix, max, avg, the number of zeroValues
			
			// On an empty list these starting values remain, so Min returns 100000000 and Max
			// returns -1.
			_max = -1;
			_min = 100000000;
			_zeroValues=0;
			
			_sum=0;

			for(int i=0;i<=al.Count-1;i++)
			{
				if ((int)al[i]<_min)
					_min=(int)al[i];
				if ((int)al[i]>_max)
					_max=(int)al[i];
				
				_sum += (int)al[i];
				
				if ((int)al[i]==0)
					_zeroValues++;
			}
			
			if (al.Count>0)
				_avg= _sum / al.Count;
			else
				_avg= 0.0f;

			_minReal = _min;

			#endregion

			// An all-zero series would give interval 0 and a division by zero below. With max 1
			// and nr 4, the interval becomes 1.
			if (_max==0)
				_max=1;
			
			interval= (int) System.Math.Ceiling( (double)(_max - _min) / _nr );
			// Values that are all equal leave no range to divide; they all fall in the first
			// interval, one unit wide.
			if (interval==0)
				interval=1;

			for(int i=0;i<=al.Count-1;i++)
			{
				int index = (int)System.Math.Floor( ((int)al[i] - _min) / (double)interval);
				// Clamping is also needed when the range is an exact multiple. For example, min 0,
				// max 100 and nr 4 give interval 25, and 100 maps to index 4.
				if (index >_nr-1)  // if (index>nr) index = nr;
											// because sum(max_i , max_i+1 - max_i) = max_dif, 
											//maybe the max_dif is not a multiple of interval
											//exemple: max_init=0, max_dif=110, nr=4 => interval=28 sum =112
					index=_nr-1;
					
				_fa[index]= _fa[index]+1;
			}

			for(int i=0;i<=_nr-1;i++)
				_fr[i]=_fa[i]/(double)al.Count;
			
		}

		public StatArrayList(ArrayList al, int nr_of_intervals,bool withMinimZero):base()
		{
			this.Clear();
			this.AddRange(al);
			
			_nr=nr_of_intervals;
			_fa=new int[_nr];
			_fr=new double[_nr];
			_centrul=new double[_nr];
			
			#region compute mix, max, avg, the number of zeroValues
			
			_max = -1;
			_min = 100000000;
			_zeroValues=0;
			
			_sum=0;

			for(int i=0;i<=al.Count-1;i++)
			{
				if ((int)al[i]<_min)
					_min=(int)al[i];
				if ((int)al[i]>_max)
					_max=(int)al[i];
				
				_sum += (int)al[i];
				
				if ((int)al[i]==0)
					_zeroValues++;
			}
			if (al.Count>0)
				_avg= _sum / al.Count;
			else
				_avg= 0.0f;

			// Saved before withMinimZero resets _min, so Min still reports the real smallest
			// value.
			_minReal = _min;

			#endregion
			
			// Anchors the first interval at zero instead of at the smallest value.
			if (withMinimZero)
				_min=0;
			
			if (_max==0)
				_max=1;
			
			interval= (int) System.Math.Ceiling( (double)(_max - _min) / _nr );
			// Values that are all equal leave no range to divide; they all fall in the first
			// interval, one unit wide.
			if (interval==0)
				interval=1;

			for(int i=0;i<=al.Count-1;i++)
			{
				int index = (int)System.Math.Floor( ((int)al[i] - _min) / (double)interval);
				if (index >_nr-1)  // if (index>nr) index = nr;
											// because sum(max_i , max_i+1 - max_i) = max_dif, 
											//maybe the max_dif is not a multiple of interval
											//exemple: max_init=0, max_dif=110, nr=4 => interval=28 sum =112
					index=_nr-1;
					
				_fa[index]= _fa[index]+1;
			}

			for(int i=0;i<=_nr-1;i++)
				_fr[i]=_fa[i]/(double)al.Count;
			
		}
		public double[] fr
		{ get{return _fr;}
		}
		public int[] fa
		{ get{return _fa;}
		}
		public int IntervalSize
		{ get{return interval;}
		}
		public int Min
		{ get{return _minReal;}
		}
		public int Max
		{ get{return _max;}
		}

		public int ZeroValues
		{ get{return _zeroValues;}
		}

		//functii pt statistica
		public StatArrayList.Stats GetStats()
		{
			StatArrayList.Stats s=new StatArrayList.Stats();

			// An empty list returns a Stats with every field at its default.
			if (Count<=0)	//avoid Exception Divide by zero
				return s;
		
			double disp=0;
			double F=0;
			int sumaF=0;
			double mediana=0;
			int median_index=0;
			int median_interval=0;
			int j=0;
			double moda=-1;
			int max_index=0;
			double avg;
			double avg_pond=0;
			double S;
			double CV;
			double Skewness;

			double xy=0;
			
			for( j=0;j<=_nr-1;j++)
			{
				
				// The median interval is the first where the running count reaches the median's
				// position (Count+1)/2. With Count 10, fa {2,5,3}, interval 10 and min 0, this
				// picks j=1 and gives 10 + 10*3/5 = 16.
				if( (sumaF<(Count+1)/2) && ((sumaF + _fa[j])>=(Count+1)/2))
				{
					median_index=(Count+1)/2;
					median_interval=j;
					mediana	= _min + interval * j + interval * (median_index-sumaF)/_fa[j];
				}
				
				sumaF=sumaF+_fa[j];
				F=F+_fr[j];

				// Interval centre. _centrul is filled here and read by the dispersion loop, so
				// this loop must run first.
				double x=_min + interval*(j+0.5);

				avg_pond+= x * _fr[j];
				xy+=x;

				_centrul[j]=x;

				// The strict comparison keeps the earliest interval on ties. Starting moda at -1
				// makes interval 0 the first candidate.
				if (_fr[j]>moda)
				{
					moda = _fr[j];
					max_index = j;
				}
			}

			double moda_loc;
			double s_moda;
			double d_moda;

			// A missing neighbour at either end counts as frequency 0.
			if (max_index>0)
				s_moda=_fa[max_index] - _fa[max_index-1];
			else
				s_moda=_fa[max_index];

			if (max_index<_nr-1)
				d_moda=_fa[max_index] - _fa[max_index+1];
			else
				d_moda=_fa[max_index];

			// Places the mode inside the modal interval in proportion to its excess over each
			// neighbour.
			moda_loc = _min + (double)interval * max_index + s_moda/(s_moda + d_moda) * interval;

			// Plain mean of the interval centres, ignoring frequencies. PonderatedAverage is the
			// frequency-weighted one.
			avg=xy/_nr;

			// Variance of the grouped data around the weighted mean. CV is expressed in percent.
			for(j=0;j<=_nr-1;j++)
				disp = disp + _fr[j]*(_centrul[j]-avg_pond)*(_centrul[j]-avg_pond);
			S=System.Math.Sqrt(disp);
			CV = S / avg_pond *100;
			
			// Pearson median skewness. Zero spread reports 0 instead of dividing by zero.
			if (S!=0)
				Skewness= 3 * (avg_pond-mediana) / S;
			else
				Skewness= 0;
			
			s.ArithmeticAverage=(long)avg;
			s.PonderatedAverage=(long)avg_pond;
			s.MedianValue=(long)mediana;
			s.MedianLocation=median_index;
			s.ModalValue=(long)moda_loc;
			s.nMedian=median_interval;
			s.nModal=max_index;
			s.nCount=Count;
			s.nMax=_max;
			s.nMin=_min;
			s.nMinReal=_minReal;
			s.Dispersion=disp;
			s.StandardDeviation=S;
			s.VariationCoefficient= CV;
			s.AsymmetryCoefficient= Skewness;
			s.ZeroValues = _zeroValues;
			return s;
		}
	}
}

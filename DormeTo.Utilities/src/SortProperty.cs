using System;

namespace DormeTo.Utilities {
	/// <summary>
	/// A structure that sets the value and sort order of a column that sorts 
	/// the data in the table.
	/// </summary>
	public struct SortProperty {
		/// <summary>
		/// A default instance, from default(SortProperty) or a new array, skips both constructors,
		/// so this stays null and descending stays false until Name is set.
		/// </summary>
		string name;
		bool descending;

		#region Properties

		/// <summary>
		/// Gets or sets the column that is being sorted.
		/// </summary>
		public string Name {
			get { return name; }
			set {
				if (value == null || value.Trim().Length == 0) {
					throw new ArgumentException("A property cannot have an empty name.");
				}
				// The trimmed text is stored, so " Price " and "Price" later compare equal.
				name = value.Trim();
			}
		}

		/// <summary>
		/// Gets or sets whether the sort order is ascending or descending.
		/// </summary>
		public bool Descending {
			get { return descending; }
			set { descending = value; }
		}

		#endregion

		/// <summary>
		/// Initializes a new structure using the name of a column.
		/// </summary>
		/// <param name="propertyName">The name of the column to sort by.</param>
		public SortProperty(string propertyName) {
			// A whitespace-only name counts as empty and throws the same exception as the Name
			// setter.
			if(propertyName==null || propertyName.Trim().Length==0) {
				throw new ArgumentException("A property cannot have an empty name.");
			}
			name = propertyName.Trim();
			descending = false;
		}

		/// <summary>
		/// Initializes a new structure using the specified column desired in the table.
		/// </summary>
		/// <param name="propertyName">The name of the column to sort by.</param>
		/// <param name="sortDescending">Whether the sort order is ascending or descending.</param>
		public SortProperty(string propertyName, bool sortDescending) {
			if(propertyName==null || propertyName.Trim().Length==0) {
				throw new ArgumentException("A property cannot have an empty name.");
			}
			name = propertyName.Trim();
			descending = sortDescending;
		}

		#region Operators and Overrides

		/// <summary>
		/// Determines whether two <c>SortProperty</c> structures are equal.
		/// </summary>
		/// <param name="prop1">The first structure.</param>
		/// <param name="prop2">The second structure.</param>
		/// <returns><c>true</c> if the two structures have the same name and 
		/// sort order; otherwise <c>false</c>.</returns>
		public static bool operator ==(SortProperty prop1, SortProperty prop2) {
			// String == is ordinal and case-sensitive, so "price" and "Price" differ, while two
			// default instances with null names are equal.
			return (prop1.Descending==prop2.Descending && prop1.Name==prop2.Name);
		}

		/// <summary>
		/// Determines whether two <c>SortProperty</c> structures are different.
		/// </summary>
		/// <param name="prop1">The first structure.</param>
		/// <param name="prop2">The second structure.</param>
		/// <returns><c>true</c> if the two structures have a different name or 
		/// sort order. However, if the two structures have the same name and 
		/// sort order, <c>false</c> is returned.</returns>
		public static bool operator !=(SortProperty prop1, SortProperty prop2) {
			return (!(prop1==prop2));
		}

		/// <summary>
		/// Determines whether this structure equals the specified object.
		/// </summary>
		/// <param name="obj">The object to compare with this structure.</param>
		/// <returns><c>true</c> if the object is a <c>SortProperty</c> with the same name and 
		/// sort order; otherwise <c>false</c>.</returns>
		public override bool Equals(object obj) {
			// Only a boxed SortProperty can match; null or any other type gives false.
			if(obj!=null && obj.GetType()==typeof(SortProperty)) {
				SortProperty prop = (SortProperty) obj;
				return (this.Descending==prop.Descending && this.Name==prop.Name);
			}
			return false;
		}

		/// <summary>
		/// Gets a hash code of this structure.
		/// </summary>
		/// <returns>A hash code for this object.</returns>
		public override int GetHashCode() {
			return base.GetHashCode();
		}

		#endregion

	} // End SortProperty structure.

} // End namespace

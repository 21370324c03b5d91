// Stand-in for the VBA run-time's Collection, which no registry serves: only what the callers
// use. Like a VBA collection, it is indexed from 1.
using System.Collections.Generic;

namespace VBA
{
	public class Collection
	{
		private readonly List<object> items = new List<object>();

		public void Add(object Item)
		{
			this.items.Add(Item);
		}

		public int Count()
		{
			return this.items.Count;
		}

		public object Item(int Index)
		{
			return this.items[Index - 1];
		}
	}
}

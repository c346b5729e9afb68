using System.Collections;

namespace Telerik.WebControls
{
	/// <summary>
	/// The tabs of one row. Adding a tab makes the row's container its owner; removing tabs keeps
	/// the container's SelectedIndex on the same tab, or on none when that tab is gone.
	/// </summary>
	public class TabCollection : CollectionBase
	{
		private ITabContainer _owner;

		public TabCollection(ITabContainer owner)
		{
			_owner = owner;
		}

		public Tab this[int index]
		{
			get { return (Tab)List[index]; }
		}

		public void Add(Tab tab)
		{
			List.Add(tab);
		}

		public void Remove(Tab tab)
		{
			List.Remove(tab);
		}

		public int IndexOf(Tab tab)
		{
			return List.IndexOf(tab);
		}

		internal Tab ItemOrNull(int index)
		{
			return index >= 0 && index < Count ? this[index] : null;
		}

		protected override void OnInsertComplete(int index, object value)
		{
			((Tab)value).Owner = _owner;
		}

		protected override void OnRemoveComplete(int index, object value)
		{
			if (index == _owner.SelectedIndex)
				_owner.SelectedIndex = -1;
			else if (index < _owner.SelectedIndex)
				_owner.SelectedIndex--;
		}

		protected override void OnClearComplete()
		{
			_owner.SelectedIndex = -1;
		}
	}
}

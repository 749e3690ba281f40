<?php
/**
 * View helpers of the generated app.
 */
class Html
{
	/**
	 * Writes a menu list. Each item is array('path' => 'users', 'label' => 'Users', 'icon' => '',
	 * 'target' => '', 'submenu' => array(...)); paths become app routes (#/users).
	 */
	public static function render_menu($menus, $align = 'left', $menuclass = 'navbar-nav')
	{
		if (empty($menus)) {
			return;
		}
		$class = $menuclass . ($align == 'right' ? ' ml-auto' : ' mr-auto');
		echo '<ul class="' . htmlspecialchars($class) . '">';
		foreach ($menus as $menu) {
			echo '<li class="nav-item">';
			echo '<a class="nav-link" href="' . htmlspecialchars(self::menu_href($menu['path'])) . '"';
			if (!empty($menu['target'])) {
				echo ' target="' . htmlspecialchars($menu['target']) . '"';
			}
			echo '>' . $menu['icon'] . ' ' . htmlspecialchars($menu['label']) . '</a>';
			if (!empty($menu['submenu'])) {
				self::render_menu($menu['submenu'], 'left', 'nav flex-column pl-3');
			}
			echo '</li>';
		}
		echo '</ul>';
	}

	/** "users" gives "#/users"; the default page gives "#/"; full addresses are kept. */
	public static function menu_href($path)
	{
		if (preg_match('#^(https?:)?//#', $path)) {
			return $path;
		}
		$path = trim($path, '/');
		if (strtolower($path) == strtolower(DEFAULT_PAGE)) {
			$path = '';
		}
		return '#/' . $path;
	}
}

<?php
/**
 * Pages each user role may open: '*' (every page) or array('role' => array('table' => array('list', ...), ...), ...).
 */
class PageAccessManager
{
	public static $usersRolePermissions = __rolepermissions;
	public static $userRoleField = '__userrolefield';

	/** Whether the current user's role may open the page path "table/page". */
	public static function can_access($page_path)
	{
		$permissions = self::$usersRolePermissions;
		if (!is_array($permissions)) {
			return true;
		}
		$parts = explode('/', $page_path . '/');
		$table = $parts[0];
		// The list page's own functions (index, import_data) count as the list page.
		$page = (in_array($parts[1], array('index', 'import_data')) ? 'list' : $parts[1]);
		if (!isset($permissions[$table]) && in_array($table, array('index', 'home', 'account', 'components', 'report'))) {
			return true;
		}
		$role = strtolower(strval(USER_ROLE));
		return (isset($permissions[$role][$table]) && in_array($page, $permissions[$role][$table]));
	}
}

<?php
/**
 * Pages each user role may open: '*' (every page) or array('role' => array('table' => array('list', ...), ...), ...).
 */
class PageAccessManager
{
	public static $usersRolePermissions = __rolepermissions;
	public static $userRoleField = '__userrolefield';
}

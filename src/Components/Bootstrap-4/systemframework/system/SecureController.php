<?php
/**
 * Base of the page controllers when login is configured: pages not listed in
 * $exclude_auth_pages need a logged-in user (USER_ID, set by config.php from the session)
 * whose role may open the page (libs/PageAccessManager.php).
 */
class SecureController extends BaseController
{
	public function __construct()
	{
		parent::__construct();
		if (in_array(Router::$page_path, $this->exclude_auth_pages)) {
			return;
		}
		if (!USER_ID) {
			render_json(array('success' => false, 'message' => 'Login required'), 401);
		}
		if (!PageAccessManager::can_access(Router::$page_path)) {
			render_json(array('success' => false, 'message' => 'Access denied'), 403);
		}
	}
}

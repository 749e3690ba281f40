<?php
/**
 * Base of every controller of the generated app: request data, validation, JSON answers.
 * Template: the publish fills the pages that need no login.
 */
class BaseController
{
	/**
	 * Pages that can be opened without logging in.
	 */
	public $exclude_auth_pages = array(__allpageexclude);

	/** GET values, POST values and a JSON request body, merged. */
	public $request = array();

	/** Validation errors: field => message. */
	public $errors = array();

	public function __construct()
	{
		$this->request = array_merge($_GET, $_POST);
		$type = (isset($_SERVER['CONTENT_TYPE']) ? $_SERVER['CONTENT_TYPE'] : '');
		if (stripos($type, 'application/json') !== false) {
			$body = json_decode(file_get_contents('php://input'), true);
			if (is_array($body)) {
				$this->request = array_merge($this->request, $body);
			}
		}
	}

	public function db()
	{
		return Database::instance();
	}

	public function is_post()
	{
		return $_SERVER['REQUEST_METHOD'] == 'POST';
	}

	public function request_value($name, $default = null)
	{
		return (isset($this->request[$name]) && $this->request[$name] !== '' ? $this->request[$name] : $default);
	}

	/** The sent values of the given fields only (fields not sent are left out). */
	public function get_form_data($fields)
	{
		$data = array();
		foreach ($fields as $field) {
			if (array_key_exists($field, $this->request)) {
				$value = $this->request[$field];
				if (is_array($value)) {
					$value = implode(',', $value);
				}
				$data[$field] = (is_string($value) ? trim($value) : $value);
			}
		}
		return $data;
	}

	/**
	 * Checks $data against rules such as 'required|max_len,50|valid_email'. Sets $this->errors and
	 * returns the data with empty values of fields that are not required set to null.
	 */
	public function validate_form($data, $rules, $check_missing = true)
	{
		foreach ($rules as $field => $rulestext) {
			$value = (isset($data[$field]) ? trim(strval($data[$field])) : '');
			$rulelist = explode('|', $rulestext);
			if (!array_key_exists($field, $data) && !$check_missing) {
				continue;
			}
			if ($value === '') {
				if (in_array('required', $rulelist)) {
					$this->errors[$field] = $field . ' is required';
				} elseif (array_key_exists($field, $data)) {
					$data[$field] = null;
				}
				continue;
			}
			foreach ($rulelist as $rule) {
				$parts = explode(',', $rule, 2);
				$name = trim($parts[0]);
				$arg = (isset($parts[1]) ? $parts[1] : null);
				$ok = true;
				switch ($name) {
					case 'max_len': $ok = (mb_strlen($value) <= intval($arg)); break;
					case 'min_len': $ok = (mb_strlen($value) >= intval($arg)); break;
					case 'valid_email': $ok = (filter_var($value, FILTER_VALIDATE_EMAIL) !== false); break;
					case 'valid_url': $ok = (filter_var($value, FILTER_VALIDATE_URL) !== false); break;
					case 'numeric': $ok = is_numeric($value); break;
					case 'max_numeric': $ok = (is_numeric($value) && $value <= floatval($arg)); break;
					case 'min_numeric': $ok = (is_numeric($value) && $value >= floatval($arg)); break;
					case 'alpha': $ok = (bool)preg_match('/^\pL+$/u', $value); break;
					case 'alpha_dash': $ok = (bool)preg_match('/^[\pL0-9_-]+$/u', $value); break;
					case 'alpha_num': $ok = (bool)preg_match('/^[\pL0-9]+$/u', $value); break;
					case 'alpha_spaces': $ok = (bool)preg_match('/^[\pL\s]+$/u', $value); break;
					case 'credit_card': $ok = (bool)preg_match('/^[0-9 -]{12,19}$/', $value); break;
				}
				if (!$ok) {
					$this->errors[$field] = $field . ' is not valid (' . $rule . ')';
					break;
				}
			}
		}
		return $data;
	}

	/** Sets empty values to null, except for fields whose rules hold 'required'. */
	public function empty_to_null($data, $rules = array())
	{
		foreach ($data as $field => $value) {
			$required = (isset($rules[$field]) && in_array('required', explode('|', $rules[$field])));
			if ($value === '' && !$required) {
				$data[$field] = null;
			}
		}
		return $data;
	}

	public function render_json($data, $status = 200)
	{
		render_json($data, $status);
	}

	public function render_error($message, $status = 400)
	{
		render_json(array('success' => false, 'message' => $message, 'errors' => $this->errors), $status);
	}

	/** Whether the client asked for JSON (an Accept or Content-Type of application/json). */
	public function wants_json()
	{
		$accept = (isset($_SERVER['HTTP_ACCEPT']) ? $_SERVER['HTTP_ACCEPT'] : '') . (isset($_SERVER['CONTENT_TYPE']) ? $_SERVER['CONTENT_TYPE'] : '');
		return stripos($accept, 'application/json') !== false;
	}

	/**
	 * Login: keeps the user's record in the session; config.php defines USER_ID, USER_NAME... from it
	 * on the next requests. With $remember the session cookie lasts 30 days.
	 */
	public function set_user_session($user, $remember = false)
	{
		session_regenerate_id(true);
		$_SESSION[APP_ID . 'user_data'] = $user;
		if ($remember) {
			setcookie(session_name(), session_id(), time() + 30 * 24 * 3600, '/');
		}
	}

	public function clear_user_session()
	{
		unset($_SESSION[APP_ID . 'user_data']);
		session_regenerate_id(true);
	}

	/**
	 * Checks the request token of csrf_token() (helpers/functions.php), sent by the app in the
	 * X-CSRF-Token header or as the value csrf_token.
	 */
	public function check_csrf()
	{
		$token = (isset($_SERVER['HTTP_X_CSRF_TOKEN']) ? $_SERVER['HTTP_X_CSRF_TOKEN'] : strval($this->request_value('csrf_token', '')));
		return (!empty($_SESSION['csrf_token']) && hash_equals($_SESSION['csrf_token'], strval($token)));
	}

	/**
	 * Reads an import file into records (column => value). A JSON file holds an array of records;
	 * a CSV file's first row names the columns unless $columns gives them (a first row equal to
	 * $columns is then skipped). Empty values become null.
	 */
	public function read_import_file($file_path, $ext, $delimiter = ',', $quote = '"', $columns = array())
	{
		$rows = array();
		if ($ext == 'json') {
			$data = json_decode(file_get_contents($file_path), true);
			foreach ((is_array($data) ? $data : array()) as $item) {
				if (is_array($item) && count($columns) && array_keys($item) === range(0, count($item) - 1)) {
					$item = array_combine(array_slice($columns, 0, count($item)), array_slice($item, 0, count($columns)));
				}
				if (is_array($item) && count($item)) {
					$rows[] = array_map(function ($v) { return ($v === '' ? null : $v); }, $item);
				}
			}
			return $rows;
		}
		$handle = fopen($file_path, 'r');
		$header = null;
		while (($line = fgetcsv($handle, 0, ($delimiter !== '' ? $delimiter : ','), ($quote !== '' ? $quote : '"'))) !== false) {
			if ($line === array(null)) {
				continue;
			}
			if ($header === null) {
				$line[0] = preg_replace('/^\xEF\xBB\xBF/', '', $line[0]);
				$names = array_map('trim', $line);
				if (!count($columns)) {
					$header = $names;
					continue;
				}
				$header = $columns;
				if (array_map('strtolower', $names) == array_map('strtolower', $columns)) {
					continue;
				}
			}
			$row = array();
			foreach ($header as $i => $col) {
				$row[$col] = (isset($line[$i]) && $line[$i] !== '' ? $line[$i] : null);
			}
			$rows[] = $row;
		}
		fclose($handle);
		return $rows;
	}

	/** Inserts the records into the table and returns how many; with $transaction all or none. */
	public function import_records($table, $rows, $transaction = false)
	{
		$db = $this->db();
		$count = 0;
		if ($transaction) {
			$db->pdo->beginTransaction();
		}
		try {
			foreach ($rows as $row) {
				$cols = array_map(array($db, 'quote_ident'), array_keys($row));
				$db->execute('INSERT INTO ' . $db->quote_ident($table) . ' (' . implode(', ', $cols) . ') VALUES (' . implode(', ', array_fill(0, count($row), '?')) . ')', array_values($row));
				$count++;
			}
			if ($transaction) {
				$db->pdo->commit();
			}
		} catch (Exception $ex) {
			if ($transaction) {
				$db->pdo->rollBack();
			}
			throw $ex;
		}
		return $count;
	}

	/**
	 * Shows a page of app/views/partials (the password reset and verification pages) in a plain
	 * HTML page with the app's styles; $data gives the page's variables.
	 */
	public function render_view($view, $data = array(), $status = 200)
	{
		http_response_code($status);
		header('Content-Type: text/html; charset=' . PAGE_ENCODING);
		extract($data);
		echo '<!DOCTYPE html><html><head><meta charset="' . PAGE_ENCODING . '"><meta name="viewport" content="' . META_VIEWPORT . '">';
		echo '<title>' . htmlspecialchars(SITE_NAME) . '</title>';
		foreach (array_merge(glob(ROOT . 'assets/css/bootstrap-theme-*.css'), array(ROOT . 'assets/css/custom-style.css')) as $css) {
			echo '<link rel="stylesheet" href="' . set_url('assets/css/' . basename($css)) . '">';
		}
		echo '</head><body>';
		include ROOT . 'app/views/partials/' . $view;
		echo '</body></html>';
		exit;
	}

	/** A message page (JSON {"success", "message"} when the client asked for JSON). */
	public function render_message($title, $message, $status = 200)
	{
		if ($this->wants_json()) {
			render_json(array('success' => $status < 400, 'message' => $message), $status);
		}
		$this->render_view('passwordmanager/message.php', array('title' => $title, 'message' => $message), $status);
	}

	/** Shows a layout of app/views/layouts (the single-page app). */
	public function render_layout($layout = 'main_layout.php')
	{
		header('Content-Type: text/html; charset=' . PAGE_ENCODING);
		include ROOT . 'app/views/layouts/' . $layout;
	}
}

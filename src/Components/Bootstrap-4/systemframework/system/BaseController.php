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

	/** Shows a layout of app/views/layouts (the single-page app). */
	public function render_layout($layout = 'main_layout.php')
	{
		header('Content-Type: text/html; charset=' . PAGE_ENCODING);
		include ROOT . 'app/views/layouts/' . $layout;
	}
}

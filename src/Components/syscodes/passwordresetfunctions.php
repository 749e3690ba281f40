/**
 * Password reset (login only). GET passwordmanager shows the form; POST passwordmanager/postresetlink with email
 * mails a reset link; GET passwordmanager/updatepassword/<key> shows the new-password form and POST to the same
 * address with password and confirm_password saves it (hashed with password_hash). A request that asks for JSON
 * (Accept: application/json) gets {"success": ..., "message": ...} instead of a page.
 */
class PasswordmanagerController extends BaseController
{
	function index(){
		return $this->render_view("passwordmanager/index.php");
	}

	function postresetlink(){
		if(!$this->is_post()){
			return $this->render_error("Send the email with POST", 405);
		}
		$db = $this->db();
		$email = trim(strval($this->request_value("email", "")));
		$user = ($email === "" ? null : $db->query_row("SELECT * FROM " . $db->quote_ident("__tablename") . " WHERE " . $db->quote_ident("__emailfield") . " = ?", array($email)));
		if($user){
			$key = random_str(40);
			$db->update("__tablename", array("password_reset_key" => $key), $db->quote_ident("__useridfield") . " = ?", array($user["__useridfield"]));
			send_mail($email, "Password reset", "Open this link to set a new password: " . site_url("passwordmanager/updatepassword/" . $key));
		}
		return $this->render_message("Password Reset", "If an account uses this email address, a link to reset its password has been sent to it.");
	}

	function updatepassword($key = null){
		$db = $this->db();
		$key = strval($key);
		$user = ($key === "" ? null : $db->query_row("SELECT * FROM " . $db->quote_ident("__tablename") . " WHERE " . $db->quote_ident("password_reset_key") . " = ?", array($key)));
		if(!$user){
			return $this->render_message("Password Reset", "This password reset link is not valid or was already used.", 404);
		}
		if(!$this->is_post()){
			return $this->render_view("passwordmanager/updatepassword.php", array("reset_key" => $key));
		}
		$password = strval($this->request_value("password", ""));
		if(strlen($password) < 4){
			$this->errors["password"] = "password is too short";
		}
		elseif($password !== strval($this->request_value("confirm_password", ""))){
			$this->errors["confirm_password"] = "Passwords do not match";
		}
		if(count($this->errors)){
			if($this->wants_json()){
				return $this->render_error("Please check the form", 400);
			}
			return $this->render_view("passwordmanager/updatepassword.php", array("reset_key" => $key, "errors" => $this->errors));
		}
		$db->update("__tablename", array("__passwordfield" => password_hash($password, PASSWORD_DEFAULT), "password_reset_key" => null), $db->quote_ident("__useridfield") . " = ?", array($user["__useridfield"]));
		return $this->render_message("Password Reset", "Your password has been changed. You can now log in.");
	}
}
